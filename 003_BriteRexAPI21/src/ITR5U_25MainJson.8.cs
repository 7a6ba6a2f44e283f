/*
 * Defines plain data classes nested inside ITR5Json that Newtonsoft.Json writes to and reads from
 * JSON objects. Apart from two ShouldSerialize methods, they hold no logic. Each nested class
 * becomes a JSON object keyed by its C# property names, and each List becomes a JSON array.
 * Properties marked NullValueHandling.Ignore drop out of the output when null. Unmarked
 * reference-typed properties are written as null under default serializer settings, and long or
 * double properties are always written, even as 0. Newtonsoft finds the ShouldSerialize methods by
 * name and uses them to decide, per object, whether their property is written.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class AccruOrRecOfCGJson
                    {
                        /// <summary>
                        /// This is the first of six wrapper classes that each hold a single
                        /// DateRange of the shared ITR5Json.DateRangeJson type. All six serialize
                        /// to the same shape, an object with one DateRange key. They differ only in
                        /// CLR type, so a value of one cannot be assigned to a property typed as
                        /// another.
                        /// </summary>
                        public class ShortTermUnderAppRateJson
                        {
                            /// <summary>
                            /// There is no NullValueHandling attribute here, so a null DateRange is
                            /// written as a DateRange key with null under default settings.
                            /// </summary>
                            public ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderDTAARateJson
                        {
                            public ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder10PerJson
                        {
                            public ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder20PerJson
                        {
                            public ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnderDTAARateJson
                        {
                            public ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        /// <summary>
                        /// This has the same single-DateRange shape as the five wrappers above it.
                        /// </summary>
                        public class VDATrnsfGainsUnder30PerJson
                        {
                            public ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Holds code-and-amount rows plus a grand total. The total is a plain settable
                /// long and is not computed from the rows here, so the caller must set both.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// The code string is stored and written exactly as given, with no check on
                        /// its content.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }
                        /// <summary>
                        /// A long, so only whole amounts fit. A fractional value must be converted
                        /// before it is assigned.
                        /// </summary>
                        public long ExemptionAmount { get; set; }
                    }
                    /// <summary>
                    /// When the list is null, the key is left out entirely. An empty list is not
                    /// null and is written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    /// <summary>
                    /// Always written, as 0 when never set, even when the row list above is
                    /// omitted.
                    /// </summary>
                    public long ExemptionGrandTotal { get; set; }
                }
                /// <summary>
                /// Pairs a per-row list with summary totals. Nothing here adds up the rows. For
                /// example, rows with TotSaleValue 100 and 250 leave SaleValue112A at 0 until the
                /// caller sets it to 350.
                /// </summary>
                public class Schedule112AJson
                {
                    /// <summary>
                    /// Per-share or per-unit fields such as NumSharesUnits, SalePricePerShareUnit,
                    /// AcquisitionCost, FairMktValuePerShareunit and ExpExclCnctTransfer are double
                    /// and keep fractions. The total fields are long and hold whole numbers only.
                    /// </summary>
                    public class Schedule112ADtlsJson
                    {
                        /// <summary>
                        /// Dates and similar values are plain strings. No format check happens
                        /// here, so the text goes into the JSON exactly as set.
                        /// </summary>
                        public string ShareOnOrBefore { get; set; }
                        public string ShareTransferredOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        /// <summary>
                        /// Always written, including 0, unlike the same field in
                        /// Schedule115ADDtlsJson, which drops a 0.
                        /// </summary>
                        public double NumSharesUnits { get; set; }
                        public double SalePricePerShareUnit { get; set; }
                        public long TotSaleValue { get; set; }
                        public long CostAcqWithoutIndx { get; set; }
                        /// <summary>
                        /// AcquisitionCost is double in each row, but AcquisitionCost112A in the
                        /// summary is long. A fractional row value therefore cannot be carried into
                        /// the summary unchanged.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public long LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public long TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public long TotalDeductions { get; set; }
                        public long Balance { get; set; }
                    }
                    /// <summary>
                    /// A null row list is omitted from the output, while the summary longs below
                    /// are still written.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    public long SaleValue112A { get; set; }
                    public long CostAcqWithoutIndx112A { get; set; }
                    public long AcquisitionCost112A { get; set; }
                    public long LTCGBeforelowerB1B2112A { get; set; }
                    public long FairMktValueCapAst112A { get; set; }
                    public long ExpExclCnctTransfer112A { get; set; }
                    public long Deductions112A { get; set; }
                    public long Balance112A { get; set; }
                    /// <summary>
                    /// Balance112ABE and Balance112AAE sit beside TotalBalance112A as separate
                    /// fields. No code here ties TotalBalance112A to their sum.
                    /// </summary>
                    public long Balance112ABE { get; set; }
                    public long Balance112AAE { get; set; }
                    public long TotalBalance112A { get; set; }
                }
                /// <summary>
                /// Same field layout as Schedule112AJson, with 115AD suffixes on the totals. The
                /// one difference in output is that a row's NumSharesUnits of 0 is left out of the
                /// JSON.
                /// </summary>
                public class Schedule115ADJson
                {
                    public class Schedule115ADDtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ShareTransferredOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        public double NumSharesUnits { get; set; }

                        /// <summary>
                        /// Newtonsoft looks this up by name and omits NumSharesUnits when it
                        /// returns false. The test is an exact double comparison. 0 and -0.0 give
                        /// false and the key is dropped, while 0.0001 or NaN give true and are
                        /// written. Deserialization is unaffected, so a missing key leaves the
                        /// property at 0.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            
                            return this.NumSharesUnits == 0 ? false : true;
                        }
                        public double SalePricePerShareUnit { get; set; }
                        public long TotSaleValue { get; set; }
                        public long CostAcqWithoutIndx { get; set; }
                        public double AcquisitionCost { get; set; }
                        public long LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public long TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public long TotalDeductions { get; set; }
                        public long Balance { get; set; }
                    }

                    /// <summary>
                    /// A null row list is omitted. An empty list is written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                    
                    public long SaleValue115AD { get; set; }
                    public long CostAcqWithoutIndx115AD { get; set; }
                    public long AcquisitionCost115AD { get; set; }
                    public long LTCGBeforelowerB1B2115AD { get; set; }
                    public long FairMktValueCapAst115AD { get; set; }
                    public long ExpExclCnctTransfer115AD { get; set; }
                    public long Deductions115AD { get; set; }
                    /// <summary>
                    /// Balance115AD, Balance115ADBE, Balance115ADAE and TotalBalance115AD are
                    /// independent longs. None is derived from another or from the rows here.
                    /// </summary>
                    public long Balance115AD { get; set; }
                    public long Balance115ADBE { get; set; }
                    public long Balance115ADAE { get; set; }
                    public long TotalBalance115AD { get; set; }
                }
                /// <summary>
                /// Holds a row list of string dates and long amounts, plus two totals. Each row's
                /// three amounts are stored independently, and none is computed from the others
                /// here.
                /// </summary>
                public class ScheduleVDAJson
                {
                    public class ScheduleVDADtlsJson
                    {
                        /// <summary>
                        /// Both dates are free strings, written as set with no parsing or
                        /// validation.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public string DateofTransfer { get; set; }
                        public string HeadUndIncTaxed { get; set; }
                        public long AcquisitionCost { get; set; }
                        public long ConsidReceived { get; set; }
                        public long IncomeFromVDA { get; set; }
                    }

                    /// <summary>
                    /// Left out of the JSON when null, so an object with no rows still carries both
                    /// totals.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                    /// <summary>
                    /// Both totals are always written, 0 when unset, whether or not rows exist.
                    /// </summary>
                    public long TotIncCapGain { get; set; }
                    public long TotIncBusiness { get; set; }
                }
                /// <summary>
                /// Groups nested income blocks and date-range wrappers. Most reference-typed
                /// properties carry NullValueHandling.Ignore, so unused blocks vanish from the
                /// output, while the long totals are always written.
                /// </summary>
                public class ScheduleOSJson
                {
                    public class IncOthThanOwnRaceHorseJson
                    {
                        /// <summary>
                        /// The list in this block has no ignore attribute. If the block is present
                        /// but its list is null, the output holds TaxAccmltdBalRecPFDtls as null
                        /// under default settings.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// A string, so the year text is written exactly as supplied.
                                /// </summary>
                                public string AssessmentYear { get; set; }
                                public long IncomeBenefit { get; set; }
                                public long TaxBenefit { get; set; }
                            }

                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            /// <summary>
                            /// Neither total is summed from the rows here, so both must be set by
                            /// the caller to match them.
                            /// </summary>
                            public long TotalIncomeBenefit { get; set; }
                            public long TotalTaxBenefit { get; set; }

                        }
                        /// <summary>
                        /// OthersGrossDtlsJson and PTIOthersGrossDtlsJson have identical members
                        /// but are separate types. Rows cannot move between OthersGrossDtls and
                        /// PTIOthersGrossDtls without building new objects of the other type.
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Holds one total and an optional nested block. The nested NRIOsDTAA
                        /// property has no ignore attribute, so when it is null it is written as
                        /// null.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            public class NRIOsDTAAJson
                            {
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public long DTAAamt { get; set; }
                                    public string NatureOfIncome { get; set; }
                                    public string CountryName { get; set; }
                                    public string CountryCodeExcludingIndia { get; set; }
                                    /// <summary>
                                    /// DTAAarticle is a long, so it can hold only a whole number,
                                    /// not text.
                                    /// </summary>
                                    public long DTAAarticle { get; set; }
                                    /// <summary>
                                    /// RateAsPerTreaty is double and can hold a fractional rate
                                    /// such as 7.5. RateAsPerITAct and ApplicableRate below are
                                    /// long, so 7.5 would not fit there without conversion.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }
                                    /// <summary>
                                    /// The flag is a plain string, and no allowed values are
                                    /// enforced here.
                                    /// </summary>
                                    public string TaxRescertifiedFlag { get; set; }
                                    public string ItemNoincl { get; set; }
                                    public long RateAsPerITAct { get; set; }
                                    public long ApplicableRate { get; set; }
                                }
                                /// <summary>
                                /// No ignore attribute, so a null list is written as a null key
                                /// rather than omitted.
                                /// </summary>
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            }
                            public long TotalAmtTaxUsDTAASchOs { get; set; }
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        }
                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// TotDeductions is a separate long and is not computed from Expenses,
                        /// UsrIntExp57, IntExp57 or Depreciation here.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            public long Expenses { get; set; }
                            public long UsrIntExp57 { get; set; }
                            public long IntExp57 { get; set; }
                            public long Depreciation { get; set; }
                            public long TotDeductions { get; set; }
                        }
                        /// <summary>
                        /// Each income figure is a separate long that is always written, 0 when
                        /// unset. No code here keeps GrossIncChrgblTaxAtAppRate, DividendGross or
                        /// InterestGross in step with the fields that follow them.
                        /// </summary>
                        public long GrossIncChrgblTaxAtAppRate { get; set; }
                        public long DividendGross { get; set; }
                        public long DividendOthThan22e { get; set; }
                        public long Dividend22e { get; set; }
                        public long Dividend22f { get; set; }
                        public long InterestGross { get; set; }
                        public long IntrstFrmSavingBank { get; set; }
                        public long IntrstFrmTermDeposit { get; set; }
                        public long IntrstFrmIncmTaxRefund { get; set; }
                        public long NatofPassThrghIncome { get; set; }
                        public long IntrstFrmOthers { get; set; }
                        public long RentFromMachPlantBldgs { get; set; }
                        /// <summary>
                        /// Tot562x sits beside the five 562x component fields and is set
                        /// independently of them.
                        /// </summary>
                        public long Tot562x { get; set; }
                        public long Aggrtvaluewithoutcons562x { get; set; }
                        public long Immovpropwithoutcons562x { get; set; }
                        public long Immovpropinadeqcons562x { get; set; }
                        public long Anyotherpropwithoutcons562x { get; set; }
                        public long Anyotherpropinadeqcons562x { get; set; }
                        public long SumRecdPrYrBusTRU562xii { get; set; }
                        public long AnyOtherIncome { get; set; }
                        /// <summary>
                        /// OthersInc is omitted when null, so a block without it keeps only its
                        /// long fields.
                        /// </summary>
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public ITR5Json.OthersIncJson OthersInc { get; set; }
                        public long IncChargeableSpecialRates { get; set; }
                        public long LtryPzzlChrgblUs115BB { get; set; }
                        public long IncChrgblUs115BBE { get; set; }
                        public long IncChrgblUs115BBJ { get; set; }
                        public long CashCreditsUs68 { get; set; }
                        public long UnExplndInvstmntsUs69 { get; set; }
                        public long UnExplndMoneyUs69A { get; set; }
                        public long UnDsclsdInvstmntsUs69B { get; set; }
                        public long UnExplndExpndtrUs69C { get; set; }
                        public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                        /// <summary>
                        /// The whole TaxAccumulatedBalRecPF block is dropped when null. When
                        /// present, its own null list is still written.
                        /// </summary>
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        public long OthersGross { get; set; }
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        public long PassThrIncOSChrgblSplRate { get; set; }
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                        /// <summary>
                        /// Deductions has no ignore attribute, so a null value appears as a null
                        /// key in the output.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }
                        public long AmtNotDeductibleUs58 { get; set; }
                        public long ProfitChargTaxUs59 { get; set; }
                        public long BalanceNoRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// Five longs that are always written once this block exists. The block itself
                    /// is omitted when null, through the attribute on IncFromOwnHorse.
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
                    /// Ten wrapper classes, from here to DividendIncUs115AD1IBdSon, each hold one
                    /// DateRange of ITR5Json.DateRangeTypeOSJson. That is a different type from the
                    /// DateRangeJson used by the wrappers at the top, so values cannot be swapped
                    /// between the two groups.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendIncUs115BBDAaiiiJson
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class IncFrmLotteryJson
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class IncFrmOnGamesJson
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendDTAAJSon
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendIncUs115A1aiJson
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendIncUs115A1aAJson
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendIncUs115ACJSon
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendIncUs115AD1iDivJSon
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendIncUs115AD1IBdSon
                    {
                        public ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    /// <summary>
                    /// Always written, even when the IncOthThanOwnRaceHorse block above is null and
                    /// omitted.
                    /// </summary>
                    public long TotOthSrcNoRaceHorse { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public long IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// IncFrmLottery is the only reference-typed property in this class without
                    /// NullValueHandling.Ignore. When null it is still written as a null key, while
                    /// its siblings are omitted.
                    /// </summary>
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }
                }
                public partial class ScheduleCYLAJson
                {
                    public string CYLAEditFlag { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this by name before writing CYLAEditFlag. Null or an empty
                    /// string gives false and the key is left out. Any other string, even a single
                    /// space, gives true and is written.
                    /// </summary>
                    public bool ShouldSerializeCYLAEditFlag()
                    {
                        return string.IsNullOrEmpty(this.CYLAEditFlag)?false:true;
                    }
                    /// <summary>
                    /// HP wraps IncCYLAHPJson, and the three business wrappers below wrap
                    /// IncCYLABusJson. Each class exposes its inner object under the key IncCYLA.
                    /// </summary>
                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }
                    }
                    public class BusProfExclSpecProfJson
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    public class SpeculativeIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    public class SpecifiedIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// The nine wrappers from STCG15PerJson to LTCGDTAARateJson all hold
                    /// IncCYLAJson and differ only in CLR type. OthSrcExclRaceHorseJson holds
                    /// IncCYLAOSJson instead.
                    /// </summary>
                    public class STCG15PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class STCG20PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class STCG30PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class STCGAppRateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class STCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class LTCG10PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class LTCG12_5PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class LTCG20PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class LTCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class OthSrcExclRaceHorseJson
                    {
                        public IncCYLAOSJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// None of the properties from here down has NullValueHandling.Ignore. Any that
                    /// are null are written as null keys under default settings.
                    /// </summary>
                    public HPJSon HP { get; set; }
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    /// <summary>
                    /// Under the default contract resolver, JSON keys come from property names.
                    /// This is written as SpeculationIncome even though its type is
                    /// SpeculativeIncJSon. The same holds for SpecifiedBusIncome and
                    /// OthSrcExclRaceHorseLottery.
                    /// </summary>
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG20PerJson STCG20Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG12_5PerJson LTCG12_5Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    public TotalCurYrJson TotalCurYr { get; set; }
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                }
            }
        }
    }
}
