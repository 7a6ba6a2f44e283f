/*
 * Declares the data classes that Json.NET maps to and from JSON for the rent, business-income and
 * depreciation sections of the ITR5 structure, nested inside the outer ITR5_26MainJson classes.
 * The classes hold no logic. A caller fills the properties, and the serializer walks the object
 * graph from each section root down to the leaf detail objects. What appears in the output depends
 * on two things: the JsonProperty attributes that drop null objects and lists, and the
 * ShouldSerialize methods that drop zero amounts or empty strings. Amounts are whole numbers held
 * as long, and nothing here computes totals or keeps them consistent with their parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21
{
    /// Work Done:Main JSON strcuture classes of ITR5
    /// Description:This Json is the data structure of ITR5 bind with ITR5 Schema
    public partial class ITR5_26MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region Schedule HP Classes
                public partial class ScheduleHPJson
                {
                    public partial class PropertyDetailsJson
                    {
                        public partial class RentdetailsJson
                        {
                            /// <summary>
                            /// With NullValueHandling.Ignore, a null Section24B is left out of the
                            /// JSON instead of being written as "Section24B": null. On reading, a
                            /// missing key leaves it null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public Section24BJSon Section24B { get; set; }
                            /// <summary>
                            /// Plain long properties have no ShouldSerialize method, so they are
                            /// written even when 0. A JSON object without the key leaves the value
                            /// at 0 after deserialization.
                            /// </summary>
                            public long TotalDeduct { get; set; }
                            /// <summary>
                            /// Json.NET pairs this property with
                            /// ShouldSerializeArrearsUnrealizedRentRcvd below by the naming
                            /// convention ShouldSerialize plus the property name.
                            /// </summary>
                            public long ArrearsUnrealizedRentRcvd { get; set; }
                            /// <summary>
                            /// Returns false only for 0, so the key is omitted for 0 and written
                            /// for any other value, negatives included. For example, 0 produces no
                            /// key, while 1500 writes "ArrearsUnrealizedRentRcvd":1500.
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd != 0) return true; else return false; }
                            /// <summary>
                            /// Set by the caller like every other amount here. Nothing in this
                            /// class derives it from TotalDeduct or the other fields.
                            /// </summary>
                            public long IncomeOfHP { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Declared directly under ITR5Json rather than inside RentdetailsJson.
                /// RentdetailsJson.Section24B therefore refers to this type through the enclosing
                /// scope, and other schedules can reuse it.
                /// </summary>
                public class Section24BJSon
                {
                    /// <summary>
                    /// A null list is omitted from the JSON. An empty but non-null list is still
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Section24BDtlsJson> Section24BDtls { get; set; }
                    /// <summary>
                    /// Stored independently of Section24BDtls. The class does not check that it
                    /// equals the sum of the entries' InterestUs24B, so a caller changing the list
                    /// must update it too.
                    /// </summary>
                    public long TotalInterestUs24B { get; set; }
                    /// <summary>
                    /// One entry per element of the Section24BDtls array. Its text fields are
                    /// serialized as given, with no format checks.
                    /// </summary>
                    public class Section24BDtlsJson
                    {
                        /// <summary>
                        /// No ShouldSerialize method exists for this string, so a null value is
                        /// written as JSON null.
                        /// </summary>
                        public string LoanTknFrom { get; set; }
                        public string BankOrInstnName { get; set; }
                        public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                        /// <summary>
                        /// Held as a plain string, so any date format rules must be applied before
                        /// the value is set. Json.NET does no date parsing for a string property.
                        /// </summary>
                        public string DateofLoan { get; set; }
                        /// <summary>
                        /// Omits the key when DateofLoan is null or "". Whitespace such as " " is
                        /// not empty and is still written.
                        /// </summary>
                        public bool ShouldSerializeDateofLoan() { if (string.IsNullOrEmpty(DateofLoan)) return false; else return true; }
                        public long TotalLoanAmt { get; set; }
                        public long LoanOutstndngAmt { get; set; }
                        public long InterestUs24B { get; set; }
                    }
                }
                #endregion
                #region Schedule BP Classes
                /// <summary>
                /// Root of the business-income schedule. It combines three income blocks, a single
                /// chargeable-income figure and the current-year loss set-off block. Every child
                /// object here lacks NullValueHandling, so a null child is written as JSON null.
                /// </summary>
                public class CorpScheduleBPJson
                {
                    /// <summary>
                    /// Holds the long line-by-line adjustment chain for business income other than
                    /// the SpecBusinessInc and IncSpecifiedBusiness blocks.
                    /// </summary>
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    /// <summary>
                    /// A standalone figure. Nothing in this class adds it up from the three income
                    /// blocks.
                    /// </summary>
                    public long IncChrgUnHdProftGain { get; set; }
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }
                    /// <summary>
                    /// Two BusLossCurrYearSetoffTypeJson instances share one shape, one under
                    /// SpeculativeInc and one under SpecifiedInc, and the total and remaining loss
                    /// figures sit beside them.
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        public long LossSetOffOnBusLoss { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        public long TotLossSetOffOnBus { get; set; }
                        public long LossRemainSetOffOnBus { get; set; }
                        /// <summary>
                        /// Describes one income head before and after a business-loss set-off. The
                        /// three numbers are independent fields; the "after" value is not computed
                        /// from the other two.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                    }
                    /// <summary>
                    /// Every amount in the chain is an independently settable long. Totals such as
                    /// TotExpDebPL, TotDeductionAmts or NetPLAftAdjBusOthThanSpec are not derived
                    /// from their component fields here, so changing one line means recomputing
                    /// dependent totals elsewhere.
                    /// </summary>
                    public class BusinessIncOthThanSpecJson
                    {
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }
                        /// <summary>
                        /// Uses SchBpHeadsIncTypeJson, which also carries the dividend split. The
                        /// matching expense field ExpDebToPLOthHeadDtls uses the smaller
                        /// SchBpHeadsIncTypeExpenseJson.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        public IncCredPLJSon IncCredPL { get; set; }
                        public long IncCredPLNotChargable { get; set; }
                        public long BalancePLOthThanSpecBus { get; set; }
                        /// <summary>
                        /// If null, the whole ExpDebToPLOthHeadDtls object is omitted.
                        /// IncRecCredPLOthHeadDtls above has no such attribute and is written as
                        /// null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        public long TotExpDebPL { get; set; }
                        public long AdjustedPLOthThanSpecBus { get; set; }
                        public long DepreciationDebPLCosAct { get; set; }
                        /// <summary>
                        /// A nested object whose own total field is set separately from its two
                        /// component allowances.
                        /// </summary>
                        public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                        public long AdjustPLAfterDeprOthSpecInc { get; set; }
                        public long AmtDebPLDisallowUs36 { get; set; }
                        public long AmtDebPLDisallowUs37 { get; set; }
                        public long AmtDebPLDisallowUs40 { get; set; }
                        public long AmtDebPLDisallowUs40A { get; set; }
                        public long AmtDebPLDisallowUs43B { get; set; }
                        public long InterestDisAllowUs23SMEAct { get; set; }
                        public long DeemIncUs41 { get; set; }
                        public long DeemIncUs3380HHD80IA { get; set; }
                        public long DeemIncUs32AC { get; set; }
                        public long DeemIncUs32AD { get; set; }
                        public long DeemIncUs33AB { get; set; }
                        public long DeemIncUs33ABA { get; set; }
                        public long DeemIncUs35ABA { get; set; }
                        public long DeemIncUs35ABB { get; set; }
                        public long DeemIncUs35AC { get; set; }
                        public long DeemIncUs40A3A { get; set; }
                        public long DeemIncUs33AC { get; set; }
                        public long DeemIncUs72A { get; set; }
                        public long DeemIncUs80HHD { get; set; }
                        public long DeemIncUs80IA { get; set; }
                        public long DeemIncUs43CA { get; set; }
                        public long OthItemDisallowUs28To44DB { get; set; }
                        public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                        public long SalaryExpDisallowPL { get; set; }
                        public long BonusExpDisallowPL { get; set; }
                        public long CommissionExpDisallowPL { get; set; }
                        public long InterestExpDisallowPL { get; set; }
                        public long OthersExpDisallowPL { get; set; }
                        public long IncProfDecLossAccICDSAdj { get; set; }
                        public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                        /// <summary>
                        /// The underscores are part of the JSON key, because Json.NET uses the
                        /// property name verbatim when no JsonProperty name is given.
                        /// </summary>
                        public long DeductUs32_1_iii { get; set; }
                        public long DebPLUs35ExcessAmt { get; set; }
                        public long AmtDisallUs40NowAllow { get; set; }
                        public long AmtDisallUs43BNowAllow { get; set; }
                        public long AnyOthAmtAllDeduct { get; set; }
                        public long DecProfIncLossAccICDSAdj { get; set; }
                        public long TotDeductionAmts { get; set; }
                        public long PLAftAdjDedBusOthThanSpec { get; set; }
                        /// <summary>
                        /// Written as JSON null when unset, because no NullValueHandling attribute
                        /// is applied.
                        /// </summary>
                        public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                        public long NetPLAftAdjBusOthThanSpec { get; set; }
                        public long NetPLBusOthThanSpec7A7B7C { get; set; }
                        public long ChrgblIncUndrRule7 { get; set; }
                        public long DeemedChrgblIncUndrRule7A { get; set; }
                        public long DeemedChrgblIncUndrRule7B1 { get; set; }
                        public long DeemedChrgblIncUndrRule7B1A { get; set; }
                        public long DeemedChrgblIncUndrRule8 { get; set; }
                        public long IncomeOtherThanRule { get; set; }
                        public long BalIncDeemedFrmAgri { get; set; }
                    }
                    /// <summary>
                    /// The block with its own deduction chain and an optional list of text entries.
                    /// As elsewhere, final values are stored, not computed.
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        public long NetPLFrmSpecifiedBus { get; set; }
                        public long AddSec28to44DB { get; set; }
                        public long DedSec28to44DBOTDedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusiness { get; set; }
                        public long DedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusFinal { get; set; }
                        /// <summary>
                        /// Omitted when null. An empty list serializes as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                        /// <summary>
                        /// Wraps a single string so that each array element becomes an object with
                        /// one key rather than a bare string.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }
                    /// <summary>
                    /// Four independent amounts. AdjustedPLFrmSpecuBus is not derived from the
                    /// other three inside this class.
                    /// </summary>
                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }
                    /// <summary>
                    /// Ten per-section amounts plus a total. The total is stored alongside them and
                    /// is not summed here.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44BBC { get; set; }
                        public long Section44BBD { get; set; }
                        public long Section44DA { get; set; }
                        public long FirstSchTActOther { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    /// <summary>
                    /// Note the key order in the output: Json.NET writes properties in declaration
                    /// order, so the (ii) allowance appears before the (i) allowance.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
                    /// <summary>
                    /// Income-head breakdown with dividend and non-dividend splits. This class does
                    /// not enforce how Dividend and OtherThanDividend relate to OtherSources.
                    /// </summary>
                    public class SchBpHeadsIncTypeJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    /// <summary>
                    /// Same head names as SchBpHeadsIncTypeJson but without Dividend and
                    /// OtherThanDividend. Serializing an instance of this type therefore never
                    /// writes those two keys.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    /// <summary>
                    /// Five rule-specific amounts. The parent's TotalProfitFrmActCvrd is stored
                    /// separately and not computed from them.
                    /// </summary>
                    public class ProfitFrmActCvrdJson
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }
                    /// <summary>
                    /// Per-section profit or loss figures. Since long is signed, a loss can be
                    /// stored as a negative number.
                    /// </summary>
                    public class ProfitLossInclRefrdSecJson
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44BBC { get; set; }
                        public long ProfitLossUs44BBD { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                        public long FirstSchITActOthr115B { get; set; }
                    }
                    /// <summary>
                    /// Exempt-income amounts with an optional detail object. TotExempInc is stored,
                    /// not summed from FirmShareInc, AOPBOISharInc and OthExempInc.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        /// <summary>
                        /// A null OtherExmptIncDtl is dropped from the output. The sibling long
                        /// amounts are always written.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }
                        /// <summary>
                        /// Pairs a single name and amount with an optional list of further
                        /// name–amount pairs.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public string OperatingDividendName { get; set; }
                            public long OperatingDividendAmt { get; set; }
                            /// <summary>
                            /// Omitted when null, written as [] when empty.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                    }

                }
                #endregion Schedule BP
                #region Schdeule depreciation Classes
                /// <summary>
                /// Plant and machinery depreciation, grouped by rate block. Rate15, Rate30 and
                /// Rate40 share RateDtlsJSon, while Rate45 uses its own type with fewer fields.
                /// </summary>
                public class ScheduleDPMJson
                {
                    public PlantMachineryJSon PlantMachinery { get; set; }
                    /// <summary>
                    /// Two different classes named DepreciationDetailDPMJson are in scope here. One
                    /// is nested in Rate45DtlsJSon, and the other is the member class declared
                    /// below.
                    /// </summary>
                    public class PlantMachineryJSon
                    {
                        public RateDtlsJSon Rate15 { get; set; }
                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        public Rate45DtlsJSon Rate45 { get; set; }
                        /// <summary>
                        /// In this class, DepreciationDetailDPMJson resolves to
                        /// PlantMachineryJSon.DepreciationDetailDPMJson, the full version with
                        /// half-rate and additional-depreciation fields, because RateDtlsJSon has
                        /// no nested type of that name.
                        /// </summary>
                        public class RateDtlsJSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        /// <summary>
                        /// In this class, DepreciationDetailDPMJson resolves to the nested
                        /// Rate45DtlsJSon.DepreciationDetailDPMJson, since C# looks in the
                        /// innermost type first. The 45 block therefore serializes without the
                        /// additions, half-rate and additional-depreciation keys. Renaming or
                        /// moving either class would silently change which shape each rate block
                        /// uses.
                        /// </summary>
                        public class Rate45DtlsJSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                            /// <summary>
                            /// The reduced detail shape, used only by
                            /// Rate45DtlsJSon.DepreciationDetail.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                public long WDVFirstDay { get; set; }
                                /// <summary>
                                /// On a long, the attribute's null handling has no value to act on.
                                /// Whether the key is omitted is decided by the
                                /// ShouldSerializeAdjustmentSec115BAC method that follows.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public long AdjustmentSec115BAC { get; set; }
                                /// <summary>
                                /// Writes the key only for non-zero values. For example, 0 omits
                                /// it, and -200 writes "AdjustmentSec115BAC":-200.
                                /// </summary>
                                public bool ShouldSerializeAdjustmentSec115BAC() { if (AdjustmentSec115BAC != 0) return true; else return false; }
                                /// <summary>
                                /// Total has no ShouldSerialize method, so it is written even when
                                /// it is 0.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public long Total { get; set; }
                                public long RealizationTotalPeriod { get; set; }
                                public long FullRateDeprAmt { get; set; }
                                public long DepreciationAtFullRate { get; set; }
                                public long TotalDepreciation { get; set; }
                                public long DepDisAllowUs38_2 { get; set; }
                                public long NetAggregateDepreciation { get; set; }
                                public long ProportionateAggDepreciation { get; set; }
                                public long ExpdrOnTrforSaleAsset { get; set; }
                                public long CapGainUs50 { get; set; }
                                public long WDVLastDay { get; set; }
                            }
                        }
                        /// <summary>
                        /// The full detail shape shared by the 15, 30 and 40 rate blocks. It adds
                        /// the additions split, the half-rate figures and three
                        /// additional-depreciation amounts to the fields of the 45 shape.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            /// <summary>
                            /// As in the 45 shape, omission of this key depends on the
                            /// ShouldSerialize method below, not on the attribute.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long AdjustmentSec115BAC { get; set; }
                            public bool ShouldSerializeAdjustmentSec115BAC() { if (AdjustmentSec115BAC != 0) return true; else return false; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long Total { get; set; }
                            /// <summary>
                            /// These two additions fields and the two realization fields are stored
                            /// independently. No code here derives FullRateDeprAmt or
                            /// HalfRateDeprAmt from them.
                            /// </summary>
                            public long AdditionsGrThan180Days { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long AdditionsLessThan180Days { get; set; }
                            public long RealizationPeriodDuringYear { get; set; }
                            public long HalfRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long DepreciationAtHalfRate { get; set; }
                            public long AddlnDeprOnGT180DayAdditions { get; set; }
                            public long AddlnDeprDuringYearAdditions { get; set; }
                            public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                            public long TotalDepreciation { get; set; }
                            public long DepDisAllowUs38_2 { get; set; }
                            public long NetAggregateDepreciation { get; set; }
                            public long ProportionateAggDepreciation { get; set; }
                            public long ExpdrOnTrforSaleAsset { get; set; }
                            public long CapGainUs50 { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Depreciation on other asset classes. Each class wraps its rate blocks, and every
                /// rate block holds one optional DepreciationDetailDOAJson.
                /// </summary>
                public class ScheduleDOAJson
                {
                    public LandJSon Land { get; set; }
                    public BuildingJSon Building { get; set; }
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                    public ShipsJSon Ships { get; set; }
                    /// <summary>
                    /// Land carries only opening and closing written-down values, with no rate
                    /// blocks or depreciation amounts.
                    /// </summary>
                    public class LandJSon
                    {
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                        public class DepreciationDetailForLandJSon
                        {
                            public long WDVFirstDay { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                    /// <summary>
                    /// Three separate rate-wrapper classes with identical shape, each pointing to
                    /// the shared DepreciationDetailDOAJson.
                    /// </summary>
                    public class BuildingJSon
                    {
                        public Rate5JSon Rate5 { get; set; }
                        public Rate10JSon Rate10 { get; set; }
                        public Rate40JSon Rate40 { get; set; }
                        /// <summary>
                        /// A null DepreciationDetail is omitted, so Rate5 serializes as an empty
                        /// object {} when set but left without detail. If Rate5 itself is null, it
                        /// is written as null, because BuildingJSon.Rate5 has no attribute.
                        /// </summary>
                        public class Rate5JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate10JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate40JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// Its nested Rate10JSon is a different type from BuildingJSon.Rate10JSon
                    /// despite the same name and shape, so the two cannot be assigned to each
                    /// other.
                    /// </summary>
                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }
                        public class Rate10JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// A single rate block. Its wrapper follows the same omit-when-null rule for
                    /// the detail.
                    /// </summary>
                    public class IntangibleassetsJSon
                    {
                        public Rate25JSon Rate25 { get; set; }
                        public class Rate25JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// A single rate block, structured the same way as the other asset classes.
                    /// </summary>
                    public class ShipsJSon
                    {
                        public Rate20JSon Rate20 { get; set; }
                        public class Rate20JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// Unlike the plant-and-machinery shapes, it has no AdjustmentSec115BAC, no
                    /// Total and no additional-depreciation fields, so none of those keys ever
                    /// appear under these assets.
                    /// </summary>
                    public class DepreciationDetailDOAJson
                    {
                        public long WDVFirstDay { get; set; }
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodDuringYear { get; set; }
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }
                /// <summary>
                /// A thin root that only holds the summary object.
                /// </summary>
                public class ScheduleDEPJson
                {
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }
                /// <summary>
                /// Summary totals for every asset class. Furniture, intangibles and ships are
                /// single numbers, while plant and buildings have per-rate breakdowns.
                /// TotalDepreciation is stored, not summed here.
                /// </summary>
                public class SummaryfromdeprschJSon
                {
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    public long TotalDepreciation { get; set; }
                }
                /// <summary>
                /// One total per plant rate block plus an overall total. The overall total is not
                /// computed from the four block totals in this class.
                /// </summary>
                public class PlantmachinerysummaryJSon
                {
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }
                public partial class BuildingsummaryJSon
                {
                    /// <summary>
                    /// Per-rate building totals and TotBuildng, each set independently by the
                    /// caller.
                    /// </summary>
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }
                #endregion Schdeule Depreciation
            }
        }
    }
}
