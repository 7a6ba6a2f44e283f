#pragma warning disable 1591

namespace BriteRex.API21
{
    using System;
    using System.Collections.Generic;
    using Newtonsoft.Json;
    using Newtonsoft.Json.Converters;

    public partial class ITR7_22MainJson
    {

        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                public partial class SaleofLandBuildJson
                {
                    public partial class SaleofLandBuildStcgTypeJson
                    {
                        /// <summary>
                        /// The type is qualified with ScheduleCGJson because it is a member of that
                        /// outer class, not of this one. With Ignore, a null value leaves the key
                        /// out instead of writing null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ScheduleCGJson.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        /// <summary>
                        /// Wraps the improvement rows in an object, so the JSON holds an object
                        /// with a CostOfImprovementsDtls array rather than a bare array. A null
                        /// list drops that key altogether.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                            /// <summary>
                            /// One improvement row. Its key is the lowercase slno because keys come
                            /// from property names. The date is a plain string, so nothing parses
                            /// it or checks its format on read or write.
                            /// </summary>
                            public class CostOfImprovementsDtlsJson
                            {
                                public Int32 slno { get; set; }
                                public Int64 ImproveCost { get; set; }
                                public string ImproveDate { get; set; }
                                /// <summary>
                                /// None of these Int64 fields has a ShouldSerialize method, so
                                /// nothing in this class drops a zero cost or index.
                                /// </summary>
                                public Int64 CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }

                /// <summary>
                /// The list here has no Ignore attribute. A null list is therefore not dropped by a
                /// per-property rule, unlike most neighbouring lists.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                    public class NRIDTAADtlsJson
                    {
                        public Int64 DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string DTAAarticle { get; set; }
                        /// <summary>
                        /// Rates in this row are float, so a value such as 7.5 keeps its fraction.
                        /// The matching rates in NRIDTAADtlsSchOSJson are Int64, so casting 7.5
                        /// across gives 7.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }
                        /// <summary>
                        /// This flag has no ShouldSerialize method, unlike the same-named flag in
                        /// NRIDTAADtlsSchOSJson. Null or empty values are therefore not dropped by
                        /// this class.
                        /// </summary>
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }
                    }
                }
                /// <summary>
                /// Only the details list is dropped when null. The total beside it is Int64 and has
                /// no ShouldSerialize method, so an object with no rows still carries the total
                /// key.
                /// </summary>
                public class ExemptionOrDednUs54Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    /// <summary>
                    /// Stored, not computed. Nothing here keeps it equal to the sum of the
                    /// ExemptionAmount values, so for rows of 100000 and 50000 the caller must set
                    /// 150000.
                    /// </summary>
                    public Int64 ExemptionGrandTotal { get; set; }

                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// Free text; nothing in this class checks it against a set of codes.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }
                        public Int64 ExemptionAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// None of this class's object properties carries Ignore, so a null sub-object is not
            /// dropped by a rule in this class. The five dividend and lottery properties each hold
            /// only a DateRangeTypeOSJson, so they share one bucket layout under distinct keys.
            /// </summary>
            public class ScheduleOSJson
            {
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public Int64 TotOthSrcNoRaceHorse { get; set; }
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                /// <summary>
                /// Both totals in this class are plain stored values. No member derives them from
                /// the nested objects, so the caller must fill them consistently.
                /// </summary>
                public Int64 IncChargeableFrmOthSrc { get; set; }
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }
                public DividendDTAAJson DividendDTAA { get; set; }

                /// <summary>
                /// These three wrappers differ only in name and JSON position. Each holds the same
                /// DateRangeTypeOSJson, so a change to the bucket layout reaches all of them at
                /// once.
                /// </summary>
                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115AD1iDivJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }


                /// <summary>
                /// Gross figures sit beside their breakdowns as sibling Int64 fields, such as
                /// DividendGross next to DividendOthThan22e and Dividend22e. No member sums the
                /// parts, so parts of 700 and 300 give a gross of 1000 only if the caller writes
                /// it.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
                    public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                    public Int64 DividendGross { get; set; }
                    public Int64 DividendOthThan22e { get; set; }
                    public Int64 Dividend22e { get; set; }
                    public Int64 InterestGross { get; set; }
                    public Int64 IntrstFrmSavingBank { get; set; }
                    public Int64 IntrstFrmTermDeposit { get; set; }
                    public Int64 IntrstFrmIncmTaxRefund { get; set; }
                    public Int64 NatofPassThrghIncome { get; set; }
                    public Int64 IntrstFrmOthers { get; set; }
                    public Int64 RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// Tot562x sits next to its five breakdown fields and, like the other totals,
                    /// is not computed here.
                    /// </summary>
                    public Int64 Tot562x { get; set; }
                    public Int64 Aggrtvaluewithoutcons562x { get; set; }
                    public Int64 Immovpropwithoutcons562x { get; set; }
                    public Int64 Immovpropinadeqcons562x { get; set; }
                    public Int64 Anyotherpropwithoutcons562x { get; set; }
                    public Int64 Anyotherpropinadeqcons562x { get; set; }
                    public Int64 IncDisallwnExmpUs10 { get; set; }
                    public Int64 AnyOtherIncome { get; set; }
                    /// <summary>
                    /// In this class only the optional sub-objects and lists carry Ignore. No Int64
                    /// field has a ShouldSerialize method here, so nothing in this class drops an
                    /// Int64 value, and an unset one holds 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public Int64 IncChargeableSpecialRates { get; set; }
                    public Int64 LtryPzzlChrgblUs115BB { get; set; }
                    public Int64 IncChrgblUs115BBE { get; set; }
                    public Int64 CashCreditsUs68 { get; set; }
                    public Int64 UnExplndInvstmntsUs69 { get; set; }
                    public Int64 UnExplndMoneyUs69A { get; set; }
                    public Int64 UnDsclsdInvstmntsUs69B { get; set; }
                    public Int64 UnExplndExpndtrUs69C { get; set; }
                    public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }
                    public Int64 OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public Int64 PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// Has no Ignore attribute, unlike OthersInc and IncChargblSplRateOS above it.
                    /// </summary>
                    public DeductionsJson Deductions { get; set; }
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                    public Int64 ProfitChargTaxUs59 { get; set; }
                    public Int64 BalanceNoRaceHorse { get; set; }

                    public class OthersIncJson
                    {
                        /// <summary>
                        /// This list carries no Ignore attribute, though the OthersInc property
                        /// holding it does.
                        /// </summary>
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public Int64 OthAmount { get; set; }
                        }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus
                        /// the property name before writing that property, and skips the property
                        /// when the method returns false. Any nonzero amount is written, negative
                        /// ones included. An amount of 0 drops the key, so a row with amount 0
                        /// serializes with only SourceDescription. Reading that row back leaves
                        /// SourceAmount at its default of 0, so the round trip keeps the value.
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        {
                            if (SourceAmount != 0)
                                return true;
                            else
                                return false;
                        }
                    }
                    public class IncChargblSplRateOSJson
                    {
                        /// <summary>
                        /// Stored beside the NRI breakdown and not derived from it.
                        /// </summary>
                        public Int64 TotalOSGrossChargblSplRate { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {

                            /// <summary>
                            /// This list has no Ignore attribute, unlike the NRIOsDTAA property
                            /// that holds it.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            public class NRIDTAADtlsSchOSJson
                            {
                                public Int64 DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                /// <summary>
                                /// The key stays the lowercase countryname, while the matching row
                                /// in NRICgDTAAJson uses CountryName and CountryCodeExcludingIndia.
                                /// The two rows are separate types, so code that moves data between
                                /// them must map each field by hand.
                                /// </summary>
                                public string countryname { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// Rates here are Int64, so only whole numbers fit. RateAsPerTreaty
                                /// and RateAsPerITAct have no ShouldSerialize method, but
                                /// ApplicableRate is dropped when it is 0.
                                /// </summary>
                                public Int64 RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Returns false for both null and the empty string, so either one
                                /// leaves the key out. A single space is not empty, so it is still
                                /// written.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return false;
                                    else
                                        return true;
                                }
                                public string ItemNoincl { get; set; }
                                public Int64 RateAsPerITAct { get; set; }
                                public Int64 ApplicableRate { get; set; }
                                /// <summary>
                                /// A rate of 0 cannot be told apart from an unset rate, so both
                                /// drop the key. Any nonzero value, such as 10, is written.
                                /// </summary>
                                public bool ShouldSerializeApplicableRate()
                                {
                                    if (ApplicableRate != 0)
                                        return true;
                                    else
                                        return false;
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// Same shape as PTIOthersGrossDtlsJson but without the zero check, so this
                    /// class does not drop a 0 amount.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }
                    }
                    public class DeductionsJson
                    {
                        public Int64 Expenses { get; set; }
                        public Int64 Depreciation { get; set; }
                        public Int64 UsrIntExp57 { get; set; }
                        public Int64 IntExp57 { get; set; }
                        /// <summary>
                        /// Stored, not summed. For Expenses 500, Depreciation 200 and IntExp57 300,
                        /// nothing here produces a total; the caller sets TotDeductions.
                        /// </summary>
                        public Int64 TotDeductions { get; set; }
                    }
                }
                /// <summary>
                /// No member computes BalanceOwnRaceHorse from the other four fields. The caller
                /// keeps them consistent.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public Int64 Receipts { get; set; }
                    public Int64 DeductSec57 { get; set; }
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                    public Int64 ProfitChargTaxUs59 { get; set; }
                    public Int64 BalanceOwnRaceHorse { get; set; }
                }
                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendDTAAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Five Int64 buckets, each keyed by its property name, and every date-range
                /// wrapper above reuses this layout. None of the buckets has a ShouldSerialize
                /// method, so an empty one holds 0. Nothing here sums the buckets or checks them
                /// against a total.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Up16Of6To15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                    public Int64 Up16Of3To31Of3 { get; set; }
                }
            }
            /// <summary>
            /// The flag fields are strings rather than bool, so the JSON carries whatever text the
            /// caller sets. NatOfBus is dropped only when the list itself is null; an empty list is
            /// written as [].
            /// </summary>
            public class ScheduleOAJson
            {
                public string IncUnHeadBPFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }
                public Int32 NumberOfBranches { get; set; }
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public Int64 ProfDeviatDueAcctMeth { get; set; }
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }

                public class NatOfBusJson
                {
                    /// <summary>
                    /// Each NatOfBus entry wraps its own list of NatureOfBusiness rows, so the JSON
                    /// nests an array inside each array element.
                    /// </summary>
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                    }
                }
                /// <summary>
                /// The MethodOfValClgStk property has no Ignore attribute, so a null value is not
                /// dropped by a rule in this class.
                /// </summary>
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public Int64 EffectOnPL { get; set; }
                }
            }
            public class CorpScheduleBPJson
            {
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJson SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                /// <summary>
                /// Declared as long, which is the same type as Int64, so it serializes as a JSON
                /// integer like its neighbours.
                /// </summary>
                public long IncChrgUnHdProftGain { get; set; }
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                /// <summary>
                /// SpeculativeIncJSon and SpecifiedIncJSon have the same fields but are distinct
                /// types, so a field added to one does not appear in the other. Each is omitted
                /// when null.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public Int64 LossSetOffOnBusLoss { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }
                    /// <summary>
                    /// Both totals are stored. Set-offs of 400 and 100 give 500 only if the caller
                    /// writes it.
                    /// </summary>
                    public Int64 TotLossSetOffOnBus { get; set; }
                    public Int64 LossRemainSetOffOnBus { get; set; }

                    public class SpeculativeIncJSon
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 BusLossSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }
                    public class SpecifiedIncJSon
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 BusLossSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// A long run of stored amounts. Intermediate and final results such as
                /// BalancePLOthThanSpecBus and NetPLAftAdjBusOthThanSpec are not computed from the
                /// items between them, so the code that fills them keeps them consistent.
                /// </summary>
                public class BusinessIncOthThanSpecJson
                {
                    public Int64 ProfBfrTaxPL { get; set; }
                    public Int64 NetPLFromSpecBus { get; set; }
                    public Int64 NetProfLossSpecifiedBus { get; set; }
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public Int64 PLUs44sChapXIIG { get; set; }
                    public IncCredPLJson IncCredPL { get; set; }
                    public Int64 BalancePLOthThanSpecBus { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExpDebToPLOthHeadsJson ExpDebToPLOthHeads { get; set; }
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadsInc { get; set; }
                    public Int64 TotExpDebPL { get; set; }
                    public Int64 AdjustedPLOthThanSpecBus { get; set; }
                    public Int64 DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                    public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }
                    public Int64 AmtDebPLDisallowUs36 { get; set; }
                    public Int64 AmtDebPLDisallowUs37 { get; set; }
                    public Int64 AmtDebPLDisallowUs40 { get; set; }
                    public Int64 AmtDebPLDisallowUs40A { get; set; }
                    public Int64 AmtDebPLDisallowUs43B { get; set; }
                    public Int64 InterestDisAllowUs23SMEAct { get; set; }
                    public Int64 DeemIncUs41 { get; set; }
                    public Int64 Total33ABto35ABB { get; set; }
                    public Int64 DeemIncUs43CA { get; set; }
                    public Int64 OthItemDisallowUs28To44DA { get; set; }
                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// Underscores in property names carry into the keys as they stand, for example
                    /// DeductUs32_1_iii.
                    /// </summary>
                    public Int64 DeductUs32_1_iii { get; set; }
                    public Int64 Amt32AC { get; set; }
                    public Int64 DebPLUs35ExcessAmt { get; set; }
                    public Int64 AmtDisallUs40NowAllow { get; set; }
                    public Int64 AmtDisallUs43BNowAllow { get; set; }
                    public Int64 AnyOthAmtAllDeduct { get; set; }
                    public Int64 DecProfIncLossAccICDSAdj { get; set; }
                    public Int64 TotDeductionAmts { get; set; }
                    public Int64 PLAftAdjDedBusOthThanSpec { get; set; }
                    public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                    public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
                    public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }

                    public class ExpDebToPLOthHeadsJson 
                    {
                        public Int64 HouseProperty { get; set; }
                        public Int64 CapitalGains { get; set; }
                        public Int64 OtherSources { get; set; }
                    }
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public Int64 HouseProperty { get; set; }
                        public Int64 CapitalGains { get; set; }
                        public Int64 OtherSources { get; set; }
                    }
                    public class IncCredPLJson
                    {
                        public Int64 FirmShareInc { get; set; }
                        public Int64 AOPBOISharInc { get; set; }
                        public Int64 OthExempInc { get; set; }
                        /// <summary>
                        /// TotExempInc is stored beside its three parts and not derived from them.
                        /// OtherExmptIncDtls below it is omitted when null.
                        /// </summary>
                        public Int64 TotExempInc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }

                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }
                            public Int64 OperatingRevenueAmt { get; set; }
                        }
                    }
                    public class DeemedProfitBusUsJson
                    {
                        public Int64 Section44AE { get; set; }
                        public Int64 TotDeemedProfitBusUs { get; set; }
                    }
                    /// <summary>
                    /// Adds Dividend and OtherThanDividend to the three fields of the expense type,
                    /// so the two types are not interchangeable.
                    /// </summary>
                    public class SchBpHeadsIncTypeJson
                    {
                        public Int64 HouseProperty { get; set; }
                        public Int64 CapitalGains { get; set; }
                        public Int64 OtherSources { get; set; }
                        public Int64 Dividend { get; set; }
                        public Int64 OtherThanDividend { get; set; }
                    }
                    public class DepreciationAllowITAct32Json
                    {
                        public Int64 DepreciationAllowUs32_1_ii { get; set; }
                        public Int64 DepreciationAllowUs32_1_i { get; set; }
                        /// <summary>
                        /// Stored beside the two allowance fields, not computed from them.
                        /// </summary>
                        public Int64 TotDeprAllowITAct { get; set; }
                    }

                }
                public class SpecBusinessIncJson
                {
                    public Int64 NetPLFrmSpecBus { get; set; }
                    public Int64 AdditionUs28to44DA { get; set; }
                    public Int64 DeductUs28to44DA { get; set; }
                    public Int64 AdjustedPLFrmSpecuBus { get; set; }
                }
                public class IncSpecifiedBusinessJson
                {
                    public Int64 NetPLFrmSpecifiedBus { get; set; }
                    public Int64 AddSec28to44DA { get; set; }
                    public Int64 DedSec28to44DAOTDedSec35AD { get; set; }
                    public Int64 ProfitLossSpecifiedBusiness { get; set; }
                    public Int64 DedSec35AD { get; set; }
                    public Int64 ProfitLossSpecifiedBusFinal { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                    /// <summary>
                    /// Each row holds a single string, so the JSON array holds one-key objects
                    /// rather than bare strings.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJson
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }

                public class IncChargbleUs11_4Json
                {
                    public Int64 IncFromBusUndertaking { get; set; }
                    public Int64 IncChargbleToTax { get; set; }
                }
            }
            public partial class ScheduleCYLAJson
            {
                public HPJson HP { get; set; }
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJson SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJson SpecifiedBusIncome { get; set; }
                /// <summary>
                /// The four STCG properties share STCGJson and the three LTCG properties share
                /// LTCGJson, so each rate bucket has the same inner layout under a different key.
                /// </summary>
                public STCGJson STCG15Per { get; set; }
                public STCGJson STCG30Per { get; set; }
                public STCGJson STCGAppRate { get; set; }
                public STCGJson STCGDTAARate { get; set; }
                public LTCGJson LTCG10Per { get; set; }
                public LTCGJson LTCG20Per { get; set; }
                public LTCGJson LTCGDTAARate { get; set; }
                public OthSrcExclRaceHorseLotteryJson OthSrcExclRaceHorseLottery { get; set; }
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                /// <summary>
                /// Reuses OthSrcExclRaceHorseLotteryJson. This is the only property in the class
                /// that is dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJson IncOSDTAA { get; set; }
                public TotalCurYrJson TotalCurYr { get; set; }
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Holds only IncCYLA, so the JSON nests that object one level under HP.
                /// </summary>
                public class HPJson
                {
                    public HPIncCYLAJson IncCYLA { get; set; }
                }
            }
        }
    }

}
