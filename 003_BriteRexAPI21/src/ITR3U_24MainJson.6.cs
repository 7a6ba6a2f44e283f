/*
 * Nested Newtonsoft.Json data classes for part of a tax-return payload: loss set-off amounts,
 * per-period accrual splits, exemption lists, per-share and VDA schedules, the other-sources
 * schedule and part of the CYLA schedule. The classes hold data only, and Json.NET maps each
 * public property to a JSON member of the same name. Output shape is controlled in two ways.
 * Properties marked NullValueHandling.Ignore are left out when null. ShouldSerialize<Name>
 * methods, which Json.NET calls before writing the matching property, drop zero or empty values.
 */
using System.Collections.Generic;
using System.Web;
using Newtonsoft.Json;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class CurrYrLossesJson
                {
                    public partial class LossRemainSetOffJson
                    {
                        /// <summary>
                        /// These five amounts are plain long values with no attribute, so each is
                        /// always written and an unset one appears as 0.
                        /// </summary>
                        public long StclSetoffAppRate { set; get; }
                        public long StclSetoffDTAARate { set; get; }
                        public long LtclSetOff10Per { set; get; }
                        public long LtclSetOff20Per { set; get; }
                        public long LtclSetOffDTAARate { set; get; }
                    }
                }
                /// <summary>
                /// Groups one DateRangeTypeJson per gain or rate category. Each category gets its
                /// own wrapper class, so a category's JSON sits one level deeper, as
                /// "ShortTermUnder15Per": { "DateRange": ... }.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    /// <summary>
                    /// None of these eight properties carries NullValueHandling.Ignore. An unset
                    /// category is therefore written as null unless the serializer's global
                    /// settings omit nulls.
                    /// </summary>
                    public ShortTermUnder15PerJson ShortTermUnder15Per { set; get; }

                    public ShortTermUnder30PerJson ShortTermUnder30Per { set; get; }

                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { set; get; }

                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { set; get; }

                    public LongTermUnder10PerJson LongTermUnder10Per { set; get; }

                    public LongTermUnder20PerJson LongTermUnder20Per { set; get; }

                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { set; get; }

                    /// <summary>
                    /// The VDA transfer category has its own member here, but LossRemainSetOffJson
                    /// above has no matching VDA set-off amount.
                    /// </summary>
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { set; get; }

                    /// <summary>
                    /// The eight wrapper classes below have the same single DateRange member but
                    /// are distinct types. The JSON member name comes from the property name in
                    /// AccruOrRecOfCGJson, not from the class name.
                    /// </summary>
                    public class ShortTermUnder15PerJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }
                    }

                    /// <summary>
                    /// The blank line inside this class body has no effect on serialization.
                    /// </summary>
                    public class LongTermUnder10PerJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }

                    }
                    public class LongTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }
                    }
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { set; get; }
                    }
                }

            }

            /// <summary>
            /// Holds the itemised exemption rows and a grand total. Nothing here computes
            /// ExemptionGrandTotal from the rows, so whoever fills the object must keep the two
            /// consistent.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// A null list is omitted from the JSON. An empty list is not null, so it is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { set; get; }
                /// <summary>
                /// A plain long, always written; 0 when not set.
                /// </summary>
                public long ExemptionGrandTotal { set; get; }

                /// <summary>
                /// One row pairs a section code string with its amount. Duplicate codes in the list
                /// are neither merged nor rejected by this class.
                /// </summary>
                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { set; get; }
                    public long ExemptionAmount { set; get; }
                }
            }

            /// <summary>
            /// Per-share detail rows plus the schedule totals, each suffixed 112A. As with the
            /// exemption schedule, the totals are separate stored values and are not summed from
            /// Schedule112ADtls here.
            /// </summary>
            public class Schedule112AJSon
            {
                /// <summary>
                /// Omitted when null, so a return with no such rows sends no Schedule112ADtls
                /// member at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { set; get; }
                /// <summary>
                /// The eight total fields are long, while several row fields below are double. A
                /// fractional row value therefore has no fractional counterpart in the totals.
                /// </summary>
                public long SaleValue112A { set; get; }
                public long CostAcqWithoutIndx112A { set; get; }
                public long AcquisitionCost112A { set; get; }
                public long LTCGBeforelowerB1B2112A { set; get; }
                public long FairMktValueCapAst112A { set; get; }
                public long ExpExclCnctTransfer112A { set; get; }
                public long Deductions112A { set; get; }
                public long Balance112A { set; get; }

                /// <summary>
                /// Each row describes one holding: its identifiers as strings, quantities and
                /// per-unit prices as double, and most totals as long.
                /// </summary>
                public class Schedule112ADtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// Unlike the 115AD row class, this double has no ShouldSerialize method, so a
                    /// value of 0 is written as 0.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    public long TotSaleValue { get; set; }
                    public long CostAcqWithoutIndx { get; set; }
                    /// <summary>
                    /// AcquisitionCost and ExpExclCnctTransfer are double here, while
                    /// CostAcqWithoutIndx and TotalDeductions are long. A value such as 1500.5
                    /// keeps its fraction only in the double members.
                    /// </summary>
                    public double AcquisitionCost { get; set; }
                    public long LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public long TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public long TotalDeductions { get; set; }
                    public long Balance { get; set; }
                }
            }
            /// <summary>
            /// Same layout as Schedule112AJSon with 115AD-suffixed totals. Its row class differs,
            /// however: every numeric row field except NumSharesUnits is double.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { set; get; }
                public long SaleValue115AD { set; get; }
                public long CostAcqWithoutIndx115AD { set; get; }
                public long AcquisitionCost115AD { set; get; }
                public long LTCGBeforelowerB1B2115AD { set; get; }
                public long FairMktValueCapAst115AD { set; get; }
                public long ExpExclCnctTransfer115AD { set; get; }
                public long Deductions115AD { set; get; }
                public long Balance115AD { set; get; }
                /// <summary>
                /// Row fields mirror Schedule112ADtlsJson, but TotSaleValue, CostAcqWithoutIndx,
                /// LTCGBeforelower6and11, TotFairMktValueCapAst, TotalDeductions and Balance are
                /// double here instead of long.
                /// </summary>
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by its name pattern and writes NumSharesUnits
                    /// only when it returns true. The test is exact floating-point inequality: 0.0
                    /// and -0.0 are both omitted, while 0.0001 is written.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        if (NumSharesUnits != 0.0)
                            return true;
                        else
                            return false;
                    }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// Because this total is double, JSON output can carry a fraction, such as
                    /// 12500.75, which the long-typed 112A row cannot.
                    /// </summary>
                    public double TotSaleValue { get; set; }
                    public double CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public double LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public double TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public double TotalDeductions { get; set; }
                    public double Balance { get; set; }

                }
            }
            /// <summary>
            /// VDA rows plus two totals, one for the business head and one for the capital-gain
            /// head. The totals are stored as given, not derived from the rows.
            /// </summary>
            public class ScheduleVDAJson
            {
                /// <summary>
                /// A null list drops the ScheduleVDADtls member, while an empty list is written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { set; get; }
                public long TotIncBusiness { set; get; }
                public long TotIncCapGain { set; get; }
                /// <summary>
                /// One transfer entry: both dates and the head under which the income is taxed are
                /// free strings. No format is enforced here, so whatever text is set is written
                /// unchanged.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Dates are plain strings, so a malformed date passes through serialization
                    /// without error.
                    /// </summary>
                    public string DateofAcquisition { set; get; }
                    public string DateofTransfer { set; get; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { set; get; }
                    public long ConsidReceived { set; get; }
                    public long IncomeFromVDA { set; get; }
                }
            }
            /// <summary>
            /// The other-sources schedule. Most sub-objects are optional and omitted when null,
            /// while the three long totals are always written.
            /// </summary>
            public class ScheduleOSJSon
            {
                /// <summary>
                /// Each optional sub-object carries its own attribute. A section can be left null
                /// independently of the others and simply disappears from the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { set; get; }
                /// <summary>
                /// TotOthSrcNoRaceHorse and IncChargeable are plain longs sitting between the
                /// optional objects, so they appear even when every sub-object is null.
                /// </summary>
                public long TotOthSrcNoRaceHorse { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { set; get; }
                public long IncChargeable { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { set; get; }



                /// <summary>
                /// The largest block of the schedule: gross amounts by kind, nested breakdown
                /// lists, special-rate and DTAA detail, deductions, and a closing balance. Nothing
                /// here computes one field from another, so every total must be set by the caller.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
                    public long GrossIncChrgblTaxAtAppRate { set; get; }
                    public long DividendGross { set; get; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    public long InterestGross { set; get; }
                    public long IntrstFrmSavingBank { set; get; }
                    public long IntrstFrmTermDeposit { set; get; }
                    public long IntrstFrmIncmTaxRefund { set; get; }
                    public long NatofPassThrghIncome { set; get; }
                    public long IntrstSec10XIFirstProviso { set; get; }
                    public long IntrstSec10XISecondProviso { set; get; }
                    public long IntrstSec10XIIFirstProviso { set; get; }
                    public long IntrstSec10XIISecondProviso { set; get; }
                    public long IntrstFrmOthers { set; get; }
                    public long RentFromMachPlantBldgs { set; get; }
                    /// <summary>
                    /// Tot562x sits beside its five component fields. The class does not enforce
                    /// that it equals their sum.
                    /// </summary>
                    public long Tot562x { set; get; }
                    public long Aggrtvaluewithoutcons562x { set; get; }
                    public long Immovpropwithoutcons562x { set; get; }
                    public long Immovpropinadeqcons562x { set; get; }
                    public long Anyotherpropwithoutcons562x { set; get; }
                    public long Anyotherpropinadeqcons562x { set; get; }
                    public long FamilyPension { set; get; }
                    public long IncomeNotified89AOS { set; get; }
                    /// <summary>
                    /// Omitted when null, like every list in this class. The neighbouring long
                    /// amounts are still written as 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { set; get; }
                    public long IncomeNotifiedOther89AOS { set; get; }
                    public long IncomeNotifiedPrYr89AOS { set; get; }
                    public long SumRecdPrYrBusTRU562xii { set; get; }
                    public long SumRecdPrYrLifIns562xiii { set; get; }
                    public long AnyOtherIncome { set; get; }
                    /// <summary>
                    /// OthersIncJson is used here without being declared in this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { set; get; }
                    public long IncChargeableSpecialRates { set; get; }
                    public long LtryPzzlChrgblUs115BB { set; get; }
                    public long IncChrgblUs115BBJ { set; get; }
                    public long IncChrgblUs115BBE { set; get; }
                    public long CashCreditsUs68 { set; get; }
                    public long UnExplndInvstmntsUs69 { set; get; }
                    public long UnExplndMoneyUs69A { set; get; }
                    public long UnDsclsdInvstmntsUs69B { set; get; }
                    public long UnExplndExpndtrUs69C { set; get; }
                    public long AmtBrwdRepaidOnHundiUs69D { set; get; }
                    /// <summary>
                    /// Only the container is optional. Inside it, TotalIncomeBenefit and
                    /// TotalTaxBenefit are always written whenever the container exists.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { set; get; }
                    /// <summary>
                    /// Per-year rows keyed by an AssessmentYear string, plus two totals. Nothing
                    /// enforces unique years or ties the totals to the rows.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { set; get; }
                        public long TotalIncomeBenefit { set; get; }
                        public long TotalTaxBenefit { set; get; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            public string AssessmentYear { set; get; }
                            public long IncomeBenefit { set; get; }
                            public long TaxBenefit { set; get; }
                        }
                    }
                    /// <summary>
                    /// OthersGross is a single total and OthersGrossDtls is its itemisation. The
                    /// two are set independently, so a 0 total can coexist with non-empty rows.
                    /// </summary>
                    public long OthersGross { set; get; }
                    /// <summary>
                    /// OthersGrossDtlsJson and PTIOthersGrossDtlsJson have identical members but
                    /// are separate types. Rows cannot be moved between the two lists without
                    /// copying them.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { set; get; }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { set; get; }
                        public long SourceAmount { set; get; }
                    }
                    /// <summary>
                    /// A plain long, so it is written as 0 even when PTIOthersGrossDtls is null and
                    /// left out.
                    /// </summary>
                    public long PassThrIncOSChrgblSplRate { set; get; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { set; get; }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { set; get; }
                        public long SourceAmount { set; get; }

                    }
                    /// <summary>
                    /// Two levels of optional nesting: IncChargblSplRateOS, then NRIOsDTAA, then
                    /// the row list. Each level is omitted when null, so a populated row list only
                    /// appears if both containers are non-null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { set; get; }
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { set; get; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { set; get; }
                        /// <summary>
                        /// A wrapper holding only the row list. When the list is null, the wrapper
                        /// is written as an empty object {}, unless the wrapper itself is null.
                        /// </summary>
                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { set; get; }
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { set; get; }
                                public string NatureOfIncome { set; get; }
                                public string CountryName { set; get; }
                                public string CountryCodeExcludingIndia { set; get; }
                                public string DTAAarticle { set; get; }
                                /// <summary>
                                /// The three rates are double while DTAAamt is long.
                                /// TaxRescertifiedFlag and ItemNoincl are strings, so any text is
                                /// accepted as is.
                                /// </summary>
                                public double RateAsPerTreaty { set; get; }
                                public string TaxRescertifiedFlag { set; get; }
                                public string ItemNoincl { set; get; }
                                public double RateAsPerITAct { set; get; }
                                public double ApplicableRate { set; get; }
                            }
                        }
                    }

                    /// <summary>
                    /// This property has no NullValueHandling attribute. A null Deductions is
                    /// therefore written as null, or dropped, according to the serializer's global
                    /// setting.
                    /// </summary>
                    public DeductionsJSon Deductions { set; get; }
                    /// <summary>
                    /// Holds the expense items and their total. TotDeductions is stored separately
                    /// and is not computed from the other fields.
                    /// </summary>
                    public class DeductionsJSon
                    {
                        public long Expenses { set; get; }
                        public long UsrIntExp57 { set; get; }
                        public long IntExp57 { set; get; }
                        public long DeductionUs57iia { set; get; }
                        public long Depreciation { set; get; }
                        public long TotDeductions { set; get; }
                    }

                    /// <summary>
                    /// This amount and ProfitChargTaxUs59 below are the only longs in this class
                    /// with ShouldSerialize methods. Every other long is written even when 0.
                    /// </summary>
                    public long AmtNotDeductibleUs58 { set; get; }
                    /// <summary>
                    /// Json.NET calls this before writing AmtNotDeductibleUs58 and skips the member
                    /// when it returns false. A value of 0 is omitted, while a negative value such
                    /// as -5 is still written.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfitChargTaxUs59 { set; get; }

                    /// <summary>
                    /// Same rule as the method above, applied to ProfitChargTaxUs59: written only
                    /// when non-zero.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Increliefus89AOS and BalanceNoRaceHorse are always written. The balance is
                    /// not recalculated from the gross amounts and deductions here.
                    /// </summary>
                    public long Increliefus89AOS { set; get; }
                    public long BalanceNoRaceHorse { set; get; }
                }
                /// <summary>
                /// Receipts, the deduction, and the two conditionally written amounts lead to
                /// BalanceOwnRaceHorse. That balance is stored as set, not derived.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { set; get; }
                    public long DeductSec57 { set; get; }
                    public long AmtNotDeductibleUs58 { set; get; }
                    /// <summary>
                    /// Same pattern as in IncOthThanOwnRaceHorseJson: AmtNotDeductibleUs58 is
                    /// omitted when exactly 0. With Receipts 100000, DeductSec57 20000 and this
                    /// value 0, the JSON has Receipts, DeductSec57, ProfitChargTaxUs59 only if
                    /// non-zero, and BalanceOwnRaceHorse.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfitChargTaxUs59 { set; get; }

                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Always written, even when both conditional amounts above have been omitted.
                    /// </summary>
                    public long BalanceOwnRaceHorse { set; get; }
                }
                /// <summary>
                /// Uses DateRangeTypeOSJson, not the DateRangeTypeJson used by the capital-gain
                /// wrappers. The two are different types, so values cannot be assigned between
                /// them.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { set; get; }
                }
                /// <summary>
                /// This wrapper and DividendIncUs115A1aAJson are the only ones in this schedule
                /// that use DateRangeTypeJson, and both ignore a null DateRange.
                /// </summary>
                public class IncFrmOnGamesJson
                {
                    /// <summary>
                    /// When DateRange is null, this wrapper serializes as an empty object {} rather
                    /// than one holding a null member.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { set; get; }
                }
                /// <summary>
                /// From here on, each wrapper except DividendIncUs115A1aAJson uses
                /// DateRangeTypeOSJson with no attribute. A null range there is handled by the
                /// global serializer setting.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { set; get; }

                }
                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { set; get; }

                }
                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { set; get; }

                }
                /// <summary>
                /// Unlike its neighbours, this wrapper takes DateRangeTypeJson and ignores a null
                /// range.
                /// </summary>
                public class DividendIncUs115A1aAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { set; get; }

                }
                public class DividendIncUs115ACAJson
                {
                    public DateRangeTypeOSJson DateRange { set; get; }

                }
                public class DividendIncUs115AD1iJson
                {
                    public DateRangeTypeOSJson DateRange { set; get; }

                }
                /// <summary>
                /// Same shape as the dividend wrappers. It is reached through
                /// ScheduleOSJSon.NOT89A, which is omitted entirely when null.
                /// </summary>
                public class NOT89AJson
                {
                    public DateRangeTypeOSJson DateRange { set; get; }

                }
                public class DividendDTAAJSon
                {
                    public DateRangeTypeOSJson DateRange { set; get; }

                }
            }

            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// A string flag written only when it has content; see the method below.
                /// </summary>
                public string CYLAEditFlag { get; set; }
                /// <summary>
                /// Json.NET calls this before writing CYLAEditFlag. Null and "" are both dropped,
                /// but whitespace such as " " counts as content and is written.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    if (string.IsNullOrEmpty(CYLAEditFlag))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The first five head objects ignore nulls, so an unused head disappears from the
                /// JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryJSon Salary { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJSon HP { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJson BusProfExclSpecProf { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { set; get; }
                /// <summary>
                /// These seven capital-gain rate members have no NullValueHandling attribute.
                /// Unlike the heads above and below, a null one is handled by the serializer's
                /// global setting.
                /// </summary>
                public STCG15PerJson STCG15Per { set; get; }
                public STCG30PerJson STCG30Per { set; get; }
                public STCGAppRateJson STCGAppRate { set; get; }
                public STCGDTAARateJson STCGDTAARate { set; get; }
                public LTCG10PerJson LTCG10Per { set; get; }
                public LTCG20PerJson LTCG20Per { set; get; }
                public LTCGDTAARateJson LTCGDTAARate { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { set; get; }
                /// <summary>
                /// IncOSDTAA also lacks the attribute, while the surrounding race-horse and
                /// TotalCurYr members are omitted when null.
                /// </summary>
                public IncOSDTAAJson IncOSDTAA { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { set; get; }

            }
        }
    }
}
