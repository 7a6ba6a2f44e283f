/*
 * Describes part of a tax-return JSON document as plain nested classes that Newtonsoft.Json maps
 * to and from JSON objects: one class per object and one property per key. It covers capital-gain
 * set-off rows for current-year losses, accrual date ranges per gain bucket, exemption and
 * share-sale schedules, other-sources income and current-year loss adjustment heads. No method
 * computes or checks any amount, so callers must fill totals and rows consistently. The only logic
 * is Newtonsoft's hooks, which decide which keys are left out on write. Properties marked
 * NullValueHandling.Ignore drop out when null, ShouldSerialize methods drop chosen numbers when
 * zero, and every other property follows the serializer's own settings.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class CurrYrLossesJson
                {
                    /// <summary>
                    /// Seven long columns, four short-term (Stcl) and three long-term (Ltcl), with
                    /// no CurrYearIncome or CurrYrCapGain, unlike the row classes that follow.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        /// <summary>
                        /// The short-term columns spell Setoff with a lower-case o while the
                        /// long-term ones spell SetOff; no JsonProperty name is given, so each key
                        /// comes from the property name and each spelling must stay exactly as it
                        /// is.
                        /// </summary>
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }

                    }
                    /// <summary>
                    /// Each In... row class holds the full column set minus the bucket the row
                    /// itself stands for. This 15 percent short-term row lists the 30Per, AppRate
                    /// and DTAARate Stcl columns but not StclSetoff15Per, and no Ltcl columns at
                    /// all.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        /// <summary>
                        /// Compared with InStcg15PerJson, the next class swaps StclSetoff30Per out
                        /// for StclSetoff15Per, following the same minus-own-bucket pattern.
                        /// </summary>
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// CurrYrCapGain closes every row class. Being long, it holds whole amounts
                        /// only, and a row never given a value keeps 0.
                        /// </summary>
                        public long CurrYrCapGain { get; set; }

                    }
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Long-term rows differ from short-term ones: they carry all four Stcl columns
                    /// plus the two Ltcl columns of the other long-term buckets. Here those are
                    /// 20Per and DTAARate, but not 10Per.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// The 20 percent long-term row keeps LtclSetOff10Per and LtclSetOffDTAARate
                    /// and leaves out its own 20Per column.
                    /// </summary>
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// The DTAA long-term row keeps LtclSetOff10Per and LtclSetOff20Per and leaves
                    /// out its own DTAA column.
                    /// </summary>
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// Uses the same seven keys as InLossSetOffJson. Nothing here adds up the row
                    /// classes, so whoever fills this object keeps each column in step with the
                    /// rows.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }

                    }
                    /// <summary>
                    /// Same seven columns again. Like the totals, no code in these classes derives
                    /// them from the other objects.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                }

                /// <summary>
                /// Seven buckets, four short-term and three long-term, matching the buckets of the
                /// loss classes above. Each bucket is its own small class holding only a DateRange,
                /// so the JSON nests the bucket key and then a DateRange key.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    /// <summary>
                    /// None of the seven bucket properties carries NullValueHandling.Ignore, so a
                    /// null bucket is treated by the serializer's own null setting rather than
                    /// being dropped per property.
                    /// </summary>
                    public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                    public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                    public class ShortTermUnder15PerJson
                    {
                        /// <summary>
                        /// The seven wrapper classes are identical apart from their names. Each
                        /// only gives its bucket a nested object around DateRange.
                        /// </summary>
                        public DaterangeJSon DateRange { get; set; }

                    }
                    public class ShortTermUnder30PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }

                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public DaterangeJSon DateRange { get; set; }

                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }

                    }
                    public class LongTermUnder20PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }

                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                }

            }
            /// <summary>
            /// An optional list of section-code and amount rows, plus a grand total.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// When the list is null, the key is left out on write, and a JSON null for it is
                /// skipped on read. An empty list is not null, so it is still written as an empty
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                /// <summary>
                /// ExemptionGrandTotal has no omission rule and no code link to the list. With no
                /// rows, it holds whatever was assigned, or 0 if never set.
                /// </summary>
                public long ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// The section code is free text here; no allowed set of codes is checked by
                    /// this class.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }

                }
            }
            /// <summary>
            /// Holds the optional row list plus eight long totals carrying the 112A suffix. Their
            /// names pair them with row fields, for example SaleValue112A with TotSaleValue and
            /// Balance112A with Balance. No code here sums the rows.
            /// </summary>
            public class Schedule112AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                /// <summary>
                /// The totals are long while some row fields are double. C# has no implicit
                /// double-to-long conversion, so a caller summing double rows must choose an
                /// explicit rounding or cast before storing here.
                /// </summary>
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
                /// <summary>
                /// One share or unit sale row with mixed number types. NumSharesUnits,
                /// SalePricePerShareUnit, AcquisitionCost, FairMktValuePerShareunit and
                /// ExpExclCnctTransfer are double. TotSaleValue, CostAcqWithoutIndx,
                /// LTCGBeforelower6and11, TotFairMktValueCapAst, TotalDeductions and Balance are
                /// long.
                /// </summary>
                public class Schedule112ADtlsJson
                {
                    /// <summary>
                    /// ShareOnOrBefore is a string, not a date or flag, so whatever text is
                    /// assigned goes out unchanged.
                    /// </summary>
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// Example: 12.5 units at 101.40 each fit in the double fields, but their
                    /// product, 1267.5, cannot be stored in the long TotSaleValue without rounding
                    /// to 1267 or 1268.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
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


            }

            /// <summary>
            /// Has the same totals shape as the 112A schedule, with a 115AD suffix. Its rows differ
            /// in two ways: every numeric row field is double, and the unit count is dropped from
            /// output when zero.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                /// <summary>
                /// These totals stay long even though every numeric row field below is double, so
                /// any sum of rows needs an explicit cast before it can be assigned here.
                /// </summary>
                public long SaleValue115AD{ get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }

                /// <summary>
                /// One row of the 115AD schedule. Its three strings mirror the 112A row, and its
                /// amounts are all double.
                /// </summary>
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// Before writing NumSharesUnits, Newtonsoft.Json calls a public bool method
                    /// named ShouldSerialize plus the property name, and omits the key when it
                    /// returns false. The method name must therefore match the property name
                    /// exactly.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        // Any non-zero value, including a negative one, is written, while 0.0 and
                        // -0.0 both compare equal to 0 and leave the key out. This only affects
                        // writing: on read, an absent key leaves the default 0.
                        if (this.NumSharesUnits != 0) return true;
                        return false;
                    }

                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// From here on, the row amounts are double, unlike the long amounts in
                    /// Schedule112ADtlsJson, so fractional values such as 1267.5 are kept.
                    /// </summary>
                    public double  TotSaleValue { get; set; }
                    public double CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public double LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public double  TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public double  TotalDeductions { get; set; }
                    public double  Balance { get; set; }
                }


            }

            /// <summary>
            /// Holds the income breakdown without race horses and the own-race-horse figures. It
            /// also has three holders that each wrap a date range, for dividends, lottery income
            /// and DTAA dividends.
            /// </summary>
            public class ScheduleOSJSon
            {
                /// <summary>
                /// Four of the five sub-objects are dropped when null. DividendIncUs115BBDA has no
                /// ignore rule and follows the serializer's null setting.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// TotOthSrcNoRaceHorse and IncChargeable sit beside the sub-objects as plain
                /// longs, and nothing here ties them to the amounts inside those sub-objects.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }
                /// <summary>
                /// Mostly plain long amount keys, a few optional nested objects and lists, and two
                /// amounts that are suppressed when zero. Every long not given a value keeps 0.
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
                    /// Tot562x and the five 562x fields after it sit side by side with no computed
                    /// relation in this class.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long FamilyPension { get; set; }
                    public long AnyOtherIncome { get; set; }
                    /// <summary>
                    /// Dropped from the output when null, like the other attributed members of this
                    /// class.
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
                    /// OthersGross is a single amount, and OthersGrossDtls below holds description
                    /// and amount rows; the class keeps no link between them.
                    /// </summary>
                    public long OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// Deductions has no ignore rule, unlike the optional objects around it, so a
                    /// null value follows the serializer's null setting.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// The key appears only when the value is non-zero. For example, 0 is omitted
                    /// while 1500 is written, and a negative amount is also written.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (this.AmtNotDeductibleUs58 != 0) return true;
                        return false;
                    }
                    /// <summary>
                    /// Same zero-suppression as AmtNotDeductibleUs58, through its own
                    /// ShouldSerialize method.
                    /// </summary>
                    public long ProfitChargTaxUs59 { get; set; }
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (this.ProfitChargTaxUs59 != 0) return true;
                        return false;
                    }
                    public long BalanceNoRaceHorse { get; set; }
                    /// <summary>
                    /// Rows keyed by an assessment year with income and tax amounts, plus two
                    /// totals that nothing here computes from the rows.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// AssessmentYear is a string whose format is not checked here.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }

                    }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// One total plus an optional nested holder of DTAA rows, which is dropped when
                    /// null.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// Unlike most lists in this file, NRIDTAADtlsSchOS has no
                            /// NullValueHandling attribute, so a null list follows the serializer's
                            /// null setting rather than being skipped per property.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// The three rates are double and DTAAamt is long.
                                /// TaxRescertifiedFlag and ItemNoincl are strings, so any flag or
                                /// item value is whatever text the caller sets.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// Holds five deduction amounts and TotDeductions. No code here sums the five
                    /// into the total.
                    /// </summary>
                    public class DeductionsJSon
                    {
                        public long Expenses { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        public long TotDeductions { get; set; }
                    }
                }

                /// <summary>
                /// Holds own-race-horse figures: receipts, deductions, the two zero-suppressed
                /// amounts and a closing balance.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Same rule as in IncOthThanOwnRaceHorseJson. The two classes are unrelated
                    /// types, so each carries its own copy of both ShouldSerialize methods.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (this.AmtNotDeductibleUs58 != 0) return true;
                        return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (this.ProfitChargTaxUs59 != 0) return true;
                        return false;
                    }
                    /// <summary>
                    /// BalanceOwnRaceHorse has no condition attached and keeps 0 when unset.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }
                }

                /// <summary>
                /// This class and the two after it each wrap a DateRange of type
                /// DateRangeTypeOSJson. That is a different type from the DaterangeJSon used by the
                /// capital-gain buckets, even though the key is DateRange in both.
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
            }

            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// Each income head is a wrapper around IncCYLA. The salary, house property,
                /// business, speculative and specified heads, the two other-sources heads and the
                /// three trailing totals are dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryJSon Salary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJSon HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                /// <summary>
                /// The seven capital-gain heads and IncOSDTAA carry no ignore rule, so a null one
                /// follows the serializer's null setting instead of being skipped.
                /// </summary>
                public STCG15PerJson STCG15Per { get; set; }
                public STCG30PerJson STCG30Per { get; set; }
                public STCGAppRateJson STCGAppRate { get; set; }
                public STCGDTAARateJson STCGDTAARate { get; set; }
                public LTCG10PerJson LTCG10Per { get; set; }
                public LTCG20PerJson LTCG20Per { get; set; }
                public LTCGDTAARateJson LTCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }
                public IncOSDTAAJson IncOSDTAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                /// <summary>
                /// Every head class here has the same single IncCYLA property and differs only in
                /// name, so the JSON nests each head key and then an IncCYLA key.
                /// </summary>
                public class SalaryJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class HPJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class BusProfExclSpecProfJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class SpeculativeIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                public class SpecifiedIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// The capital-gain heads reuse the one-property wrapper shape of the income heads
                /// above.
                /// </summary>
                public class STCG15PerJson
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
            }


        }
    }
}
