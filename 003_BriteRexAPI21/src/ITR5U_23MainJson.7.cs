/*
 * Declares nested classes that Newtonsoft.Json maps to and from JSON objects, one class per object
 * and one auto-property per key. No property sets a PropertyName, so each JSON key is the property
 * name, unless serializer settings apply a naming strategy. Nothing here computes or checks a
 * value: totals, balances and detail rows are stored exactly as assigned, so any agreement between
 * them depends on the code that fills these objects. Properties marked NullValueHandling.Ignore
 * are left out when null, and two string flags use ShouldSerialize methods to drop null or empty
 * values as well.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule115ADJson
                {
                    public partial class Schedule115ADDtlsJson
                    {
                        /// <summary>
                        /// Per-unit prices and some costs here are double, while aggregate amounts
                        /// are long. A per-unit value such as 12.75 is kept exactly, but anything
                        /// assigned to a long member must already be a whole number, because C#
                        /// needs an explicit cast from double to long and that cast drops the
                        /// fraction.
                        /// </summary>
                        public double SalePricePerShareUnit { get; set; }
                        public long TotSaleValue { get; set; }
                        public long CostAcqWithoutIndx { get; set; }
                        /// <summary>
                        /// This AcquisitionCost is double, while the member of the same name in
                        /// ScheduleVDADtlsJson is long, so code copying one into the other needs a
                        /// conversion.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public long LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public long TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        /// <summary>
                        /// TotalDeductions and Balance are plain stored values; setting the amounts
                        /// above does not update them.
                        /// </summary>
                        public long TotalDeductions { get; set; }
                        public long Balance { get; set; }
                    }
                }

                /// <summary>
                /// Serializes to an object holding an optional list of detail rows followed by two
                /// summary amounts.
                /// </summary>
                public class ScheduleVDAJson
                {
                    /// <summary>
                    /// When the list is null, the key is left out. An empty list is not null, so it
                    /// is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                    /// <summary>
                    /// These totals are not derived from ScheduleVDADtls. Being long, they hold 0
                    /// when unset and are written under default settings even when no detail rows
                    /// exist.
                    /// </summary>
                    public long TotIncCapGain { get; set; }
                    public long TotIncBusiness { get; set; }
                    public class ScheduleVDADtlsJson
                    {
                        /// <summary>
                        /// Both dates are plain strings, so they pass through serialization
                        /// unchanged and no date format is checked.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public string DateofTransfer { get; set; }
                        /// <summary>
                        /// Free text with no set of allowed values enforced in this class.
                        /// </summary>
                        public string HeadUndIncTaxed { get; set; }
                        /// <summary>
                        /// Unlike the double AcquisitionCost in Schedule115ADDtlsJson, all amounts
                        /// in a detail row here are whole numbers.
                        /// </summary>
                        public long AcquisitionCost { get; set; }
                        public long ConsidReceived { get; set; }
                        public long IncomeFromVDA { get; set; }
                    }
                }

                /// <summary>
                /// Most nested objects here carry NullValueHandling.Ignore and are omitted when
                /// null. DividendIncUs115BBDA has no such attribute, so under default settings a
                /// null value is written as a JSON null.
                /// </summary>
                public class ScheduleOSJson
                {
                    /// <summary>
                    /// Each attributed object stays null until a caller creates it, so readers must
                    /// check for null before reaching into its amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    /// <summary>
                    /// TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are independent stored
                    /// numbers. Neither is recalculated from the nested objects.
                    /// </summary>
                    public long TotOthSrcNoRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public long IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// Without NullValueHandling.Ignore, this key appears in the output even when
                    /// no object was assigned.
                    /// </summary>
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiSon DividendIncUs115A1ai { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }

                    /// <summary>
                    /// A flat list of long amounts plus several optional nested objects. The long
                    /// members are written as 0 when unset under default settings, while the
                    /// attributed objects and lists disappear from the output when null.
                    /// </summary>
                    public class IncOthThanOwnRaceHorseJson
                    {
                        public long GrossIncChrgblTaxAtAppRate { get; set; }
                        public long DividendGross { get; set; }
                        public long DividendOthThan22e { get; set; }
                        public long Dividend22e { get; set; }
                        public long InterestGross { get; set; }
                        public long IntrstFrmSavingBank { get; set; }
                        public long IntrstFrmTermDeposit { get; set; }
                        public long IntrstFrmIncmTaxRefund { get; set; }
                        public long NatofPassThrghIncome { get; set; }
                        public long IntrstFrmOthers { get; set; }
                        public long RentFromMachPlantBldgs { get; set; }
                        /// <summary>
                        /// Tot562x and the five members that follow are set independently; the
                        /// total is not summed from the others here.
                        /// </summary>
                        public long Tot562x { get; set; }
                        public long Aggrtvaluewithoutcons562x { get; set; }
                        public long Immovpropwithoutcons562x { get; set; }
                        public long Immovpropinadeqcons562x { get; set; }
                        public long Anyotherpropwithoutcons562x { get; set; }
                        public long Anyotherpropinadeqcons562x { get; set; }
                        public long AnyOtherIncome { get; set; }
                        /// <summary>
                        /// OthersInc is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }
                        public long IncChargeableSpecialRates { get; set; }
                        public long LtryPzzlChrgblUs115BB { get; set; }
                        public long IncChrgblUs115BBE { get; set; }
                        public long CashCreditsUs68 { get; set; }
                        public long UnExplndInvstmntsUs69 { get; set; }
                        public long UnExplndMoneyUs69A { get; set; }
                        public long UnDsclsdInvstmntsUs69B { get; set; }
                        public long UnExplndExpndtrUs69C { get; set; }
                        public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        /// <summary>
                        /// OthersGross is a separate stored number and is not computed from the
                        /// OthersGrossDtls rows.
                        /// </summary>
                        public long OthersGross { get; set; }
                        /// <summary>
                        /// A null list omits the key, while an empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        /// <summary>
                        /// PassThrIncOSChrgblSplRate is likewise independent of the
                        /// PTIOthersGrossDtls rows.
                        /// </summary>
                        public long PassThrIncOSChrgblSplRate { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                        /// <summary>
                        /// Deductions has no NullValueHandling.Ignore, so under default settings a
                        /// null value is written as null instead of being omitted.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }
                        public long AmtNotDeductibleUs58 { get; set; }
                        public long ProfitChargTaxUs59 { get; set; }
                        public long BalanceNoRaceHorse { get; set; }

                        /// <summary>
                        /// Pairs a list of per-year rows with two stored totals. The totals are not
                        /// summed from the rows here, and a null list is written as null because
                        /// the list has no ignore attribute.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            public long TotalIncomeBenefit { get; set; }
                            public long TotalTaxBenefit { get; set; }
                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// The year is kept as a string, so any format rules must be
                                /// enforced by the caller.
                                /// </summary>
                                public string AssessmentYear { get; set; }
                                public long IncomeBenefit { get; set; }
                                public long TaxBenefit { get; set; }
                            }
                        }
                        /// <summary>
                        /// Has the same two members as PTIOthersGrossDtlsJson, yet the two are
                        /// separate types. A row of one kind cannot be added to the other list
                        /// without copying its fields.
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Wraps a single total and a nested object that holds the row list. None
                        /// of these members carries an ignore attribute, so nulls at either level
                        /// are written as null under default settings.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            public long TotalAmtTaxUsDTAASchOs { get; set; }
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }
                            public class NRIOsDTAAJson
                            {
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                                /// <summary>
                                /// Country details and rates for one row. The string members carry
                                /// codes or flags as text, with no validation in this class.
                                /// </summary>
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public long DTAAamt { get; set; }
                                    public string NatureOfIncome { get; set; }
                                    public string CountryName { get; set; }
                                    public string CountryCodeExcludingIndia { get; set; }
                                    public long DTAAarticle { get; set; }
                                    /// <summary>
                                    /// The treaty rate is double so a fractional rate such as 7.5
                                    /// can be stored. RateAsPerITAct and ApplicableRate are long,
                                    /// so they can hold only whole numbers.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }
                                    public string TaxRescertifiedFlag { get; set; }
                                    public string ItemNoincl { get; set; }
                                    public long RateAsPerITAct { get; set; }
                                    public long ApplicableRate { get; set; }
                                }
                            }
                        }
                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Holds five stored amounts. TotDeductions is not computed from the other
                        /// four.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            public long Expenses { get; set; }
                            public long UsrIntExp57 { get; set; }
                            public long IntExp57 { get; set; }
                            public long Depreciation { get; set; }
                            public long TotDeductions { get; set; }
                        }
                    }

                    /// <summary>
                    /// Five independent long amounts; BalanceOwnRaceHorse is not derived from the
                    /// receipts and deductions above it.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        public long Receipts { get; set; }
                        public long DeductSec57 { get; set; }
                        public long AmtNotDeductibleUs58 { get; set; }
                        public long ProfitChargTaxUs59 { get; set; }
                        public long BalanceOwnRaceHorse { get; set; }
                    }

                    /// <summary>
                    /// This class and the six that follow it each hold a single DateRange of the
                    /// same type. Because they are separate classes, a value of one cannot be
                    /// assigned to a property typed as another.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class IncFrmLotteryJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class DividendDTAAJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class DividendIncUs115A1aiSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class DividendIncUs115ACJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class DividendIncUs115AD1iDivJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class DividendIncUs115AD1IBdSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                }

                /// <summary>
                /// Each head of income is a wrapper object that holds one IncCYLA row, so the JSON
                /// nests as "HP": { "IncCYLA": { ... } }. The last three objects hold the totals.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    /// <summary>
                    /// Emitted only when it has content; see ShouldSerializeCYLAEditFlag below.
                    /// </summary>
                    public string CYLAEditFlag { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds a public bool method named ShouldSerialize followed by
                    /// a property name and calls it before writing that property. With null or ""
                    /// it returns false and the key is left out; with any non-empty text it returns
                    /// true and the key is written. Deserialization is not affected.
                    /// </summary>
                    public bool ShouldSerializeCYLAEditFlag()
                    {
                        if (string.IsNullOrEmpty(CYLAEditFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Property names, not class names, become the JSON keys. For example,
                    /// SpeculationIncome is written under that key even though its type is
                    /// SpeculativeIncJSon, and OthSrcExclRaceHorseLottery is written under its own
                    /// name rather than its type's name.
                    /// </summary>
                    public HPJSon HP { get; set; }
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    public TotalCurYrJson TotalCurYr { get; set; }
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                    /// <summary>
                    /// Row types are chosen per head. HP uses IncCYLAHPJson, the three business
                    /// heads use IncCYLABusJson, other sources excluding race horses use
                    /// IncCYLAOSJson, and the capital-gain heads, race horse profit and IncOSDTAA
                    /// use IncCYLAJson.
                    /// </summary>
                    public class HPJSon { public IncCYLAHPJson IncCYLA { get; set; } }
                    public class BusProfExclSpecProfJson { public IncCYLABusJson IncCYLA { get; set; } }
                    public class SpeculativeIncJSon { public IncCYLABusJson IncCYLA { get; set; } }
                    public class SpecifiedIncJSon { public IncCYLABusJson IncCYLA { get; set; } }
                    public class STCG15PerJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class STCG30PerJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class STCGAppRateJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class STCGDTAARateJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class LTCG10PerJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class LTCG20PerJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class LTCGDTAARateJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class OthSrcExclRaceHorseJson { public IncCYLAOSJson IncCYLA { get; set; } }
                    public class OthSrcRaceHorseJson { public IncCYLAJson IncCYLA { get; set; } }
                    public class IncOSDTAAJson { public IncCYLAJson IncCYLA { get; set; } }
                    /// <summary>
                    /// Holds current-year loss totals for three heads, stored as given.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }

                    /// <summary>
                    /// Has no HPlossCurYrSetoff column. The row for a head lists set-offs only from
                    /// the other heads' losses.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// The full row, with a set-off column for each of the three loss heads, is
                    /// used by the heads that have no column of their own to omit.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Omits OthSrcLossNoRaceHorseSetoff, the loss column of its own head.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Omits BusLossSetoff, the loss column of its own head, and is shared by all
                    /// three business rows.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Column totals of set-offs; nothing here sums them from the rows.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }

                    /// <summary>
                    /// Remaining losses are stored values. They are not computed as TotalCurYr
                    /// minus TotalLossSetOff in this class.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }
                }

                public partial class ScheduleBFLAJson
                {
                    /// <summary>
                    /// Left out of the output when null or empty; see ShouldSerializeBFLAEditFlag.
                    /// </summary>
                    public string BFLAEditFlag { get; set; }
                    /// <summary>
                    /// Works like ShouldSerializeCYLAEditFlag. Newtonsoft.Json calls it by name
                    /// before writing BFLAEditFlag, so "" and null drop the key and any other text
                    /// keeps it.
                    /// </summary>
                    public bool ShouldSerializeBFLAEditFlag()
                    {
                        if (string.IsNullOrEmpty(BFLAEditFlag))
                            return false;
                        else
                            return true;
                    }
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    /// <summary>
                    /// The JSON key is STCG30Per, taken from the property name, so the type name
                    /// does not appear in the output.
                    /// </summary>
                    public STCG30PerBGLAJson STCG30Per { get; set; }
                    public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// Here the key is OthSrcExclRaceHorse, unlike the OthSrcExclRaceHorseLottery
                    /// key used in ScheduleCYLAJson, so code mapping one schedule onto the other
                    /// must translate this key.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// A single stored amount, not derived from the rows above.
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                    /// <summary>
                    /// Unlike ScheduleCYLAJson, every wrapper here holds the same IncBFLAJSon type
                    /// under the key IncBFLA, so one row type serves all heads.
                    /// </summary>
                    public class HPBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                    public class BusProfExclSpecProfBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                    public class SpeculativeIncBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                    public class SpecifiedIncBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                    public class STCG15PerBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                    public class STCG30PerBGLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                    public class STCGAppRateBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                    public class STCGDTAARateBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                    public class LTCG10PerBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                    public class LTCG20PerBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                }
            }
        }
    }
}
