/*
 * Plain data classes, nested inside the partial ITR6U_23MainJson.ITRJSon, that Newtonsoft.Json
 * reads from and writes to JSON. Each class has one auto-property per JSON key and no logic,
 * validation or computed totals of its own. The class nesting mirrors the JSON nesting: a schedule
 * object holds asset or rate objects, which in turn hold a DepreciationDetail object of Int64
 * amounts. Int64 properties are written even when 0 under default serializer settings. Object and
 * list properties, except DeemedProfitBusUs, carry NullValueHandling.Ignore and are left out of
 * the output when null.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {



            public partial class CorpScheduleBPJSon
            {
                public partial class BusinessIncOthThanSpecJSon
                {
                    /// <summary>
                    /// Each Int64 here is non-nullable, so a key missing from the input JSON leaves
                    /// 0. An explicit JSON null for such a key makes Newtonsoft.Json fail to
                    /// convert the value. A number outside the Int64 range, above
                    /// 9,223,372,036,854,775,807, also fails.
                    /// </summary>
                    public Int64 DeemIncUs35AC { get; set; }
                    public Int64 DeemIncUs40A3A { get; set; }
                    public Int64 DeemIncUs33AC { get; set; }
                    public Int64 DeemIncUs72A { get; set; }
                    public Int64 DeemIncUs80HHD { get; set; }
                    public Int64 DeemIncUs80IA { get; set; }
                    public Int64 DeemIncUs43CA { get; set; }
                    public Int64 OthItemDisallowUs28To44DA { get; set; }
                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public Int64 SalaryExpDisallowPL { get; set; }
                    public Int64 BonusExpDisallowPL { get; set; }
                    public Int64 CommissionExpDisallowPL { get; set; }
                    public Int64 InterestExpDisallowPL { get; set; }
                    public Int64 OthersExpDisallowPL { get; set; }
                    public Int64 IncProfDecLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// Totals such as this one are plain settable values; nothing in these classes
                    /// adds up the lines above, so the caller must keep them consistent.
                    /// </summary>
                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public Int64 DeductUs32_1_iii { get; set; }
                    public Int64 Amt32AC { get; set; }
                    public Int64 DebPLUs35ExcessAmt { get; set; }
                    public Int64 AmtDisallUs40NowAllow { get; set; }
                    public Int64 AmtDisallUs43BNowAllow { get; set; }
                    public Int64 AnyOthAmtAllDeduct { get; set; }
                    public Int64 DecProfIncLossAccICDSAdj { get; set; }
                    public Int64 TotDeductionAmts { get; set; }
                    public Int64 PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// This is the only object property in the file without
                    /// NullValueHandling.Ignore. When it is null, default settings write
                    /// "DeemedProfitBusUs": null instead of omitting the key.
                    /// </summary>
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
                    public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }
                    /// <summary>
                    /// The Rule 7 to Rule 8 amounts here pair by name with the ProfitFrmActCvrdJSon
                    /// fields, but no code links the two classes.
                    /// </summary>
                    public Int64 ChrgblIncUndrRule7 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule8 { get; set; }
                    public Int64 IncomeOtherThanRule { get; set; }
                    public Int64 BalIncDeemedFrmAgri { get; set; }
                }
            }
            /// <summary>
            /// Its head-wise income amounts are serialized under the C# property names. Renaming a
            /// property changes the JSON key, while the class name never appears in the output.
            /// </summary>
            public class SchBpHeadsIncTypeJson
            {
                public Int64 HouseProperty { get; set; }
                public Int64 CapitalGains { get; set; }
                public Int64 OtherSources { get; set; }
                public Int64 Dividend { get; set; }
                public Int64 OtherThanDividend { get; set; }
                public Int64 UnderSec115BBF { get; set; }
                public Int64 UnderSec115BBG { get; set; }
                public Int64 UnderSec115BBH { get; set; }
            }
            /// <summary>
            /// Nine independent Int64 amounts; a missing key in the input leaves that amount at 0.
            /// </summary>
            public class ProfitLossInclRefrdSecJSon
            {
                public Int64 ProfitLossUs44AE { get; set; }
                public Int64 ProfitLossUs44B { get; set; }
                public Int64 ProfitLossUs44BB { get; set; }
                public Int64 ProfitLossUs44BBA { get; set; }
                public Int64 ProfitLossUs44BBB { get; set; }
                public Int64 ProfitLossUs44D { get; set; }
                public Int64 ProfitLossUs44DA { get; set; }
                public Int64 ProfitChapterXIIG { get; set; }
                public Int64 FirstSchITActOthr115B { get; set; }
            }
            /// <summary>
            /// The five rule-keyed amounts have the same key suffixes as the ChrgblIncUndrRule7 and
            /// DeemedChrgblIncUndrRule fields of BusinessIncOthThanSpecJSon.
            /// </summary>
            public class ProfitFrmActCvrdJSon
            {
                public Int64 ProfitFrmActCvrdUndrRule7 { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7A { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7B1 { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule7B1A { get; set; }
                public Int64 ProfitFrmActCvrdUndrRule8 { get; set; }
            }
            /// <summary>
            /// Worked example: reading {"FirmShareInc":500} leaves AOPBOISharInc, OthExempInc and
            /// TotExempInc at 0 and OtherExmptIncDtls null. Writing that object back then emits the
            /// three zeros and omits OtherExmptIncDtls entirely.
            /// </summary>
            public class IncCredPLJSon
            {
                public Int64 FirmShareInc { get; set; }
                /// <summary>
                /// A null list is omitted from the output, while an empty list is written as [].
                /// Callers that need the key absent must leave it null rather than empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                public Int64 AOPBOISharInc { get; set; }
                public Int64 OthExempInc { get; set; }
                public Int64 TotExempInc { get; set; }
                /// <summary>
                /// One name and amount pair per list entry.
                /// </summary>
                public class OtherExmptIncDtlsJson
                {
                    /// <summary>
                    /// A string without an attribute, so a null name is written as JSON null
                    /// instead of being skipped.
                    /// </summary>
                    public string OperatingRevenueName { get; set; }
                    public Int64 OperatingRevenueAmt { get; set; }
                }
            }
            /// <summary>
            /// Same keys as SchBpHeadsIncTypeJson minus Dividend and OtherThanDividend. The two are
            /// separate types, so one cannot be assigned where the other is expected.
            /// </summary>
            public class SchBpHeadsIncTypeExpenseJson
            {
                public Int64 HouseProperty { get; set; }
                public Int64 CapitalGains { get; set; }
                public Int64 OtherSources { get; set; }
                public Int64 UnderSec115BBF { get; set; }
                public Int64 UnderSec115BBG { get; set; }
                public Int64 UnderSec115BBH { get; set; }
            }
            /// <summary>
            /// The total is stored, not derived from the two allowance amounts.
            /// </summary>
            public class DepreciationAllowITAct32JSon
            {
                public Int64 DepreciationAllowUs32_1_ii { get; set; }
                public Int64 DepreciationAllowUs32_1_i { get; set; }
                public Int64 TotDeprAllowITAct { get; set; }
            }
            /// <summary>
            /// This is the type of BusinessIncOthThanSpecJSon.DeemedProfitBusUs.
            /// TotDeemedProfitBusUs is set by the caller like any other field.
            /// </summary>
            public class DeemedProfitBusUsJSon
            {
                public Int64 Section44AE { get; set; }
                public Int64 Section44B { get; set; }
                public Int64 Section44BB { get; set; }
                public Int64 Section44BBA { get; set; }
                public Int64 Section44BBB { get; set; }
                public Int64 Section44D { get; set; }
                public Int64 Section44DA { get; set; }
                public Int64 ChapterXIIG { get; set; }
                public Int64 FirstSchTActOther { get; set; }
                public Int64 TotDeemedProfitBusUs { get; set; }
            }
            /// <summary>
            /// Four flat amounts; the adjusted figure is not computed from the net, addition and
            /// deduction fields here.
            /// </summary>
            public class SpecBusinessIncJSon
            {
                public Int64 NetPLFrmSpecBus { get; set; }
                public Int64 AdditionUs28to44DA { get; set; }
                public Int64 DeductUs28to44DA { get; set; }
                public Int64 AdjustedPLFrmSpecuBus { get; set; }
            }
            /// <summary>
            /// Holds flat amounts plus an optional list of text entries keyed DedUs35ADSubSec5Dtls.
            /// </summary>
            public class IncSpecifiedBusinessJSon
            {
                public Int64 NetPLFrmSpecifiedBus { get; set; }
                public Int64 AddSec28to44DA { get; set; }
                public Int64 DedSec28to44DAOTDedSec35AD { get; set; }
                public Int64 ProfitLossSpecifiedBusiness { get; set; }
                public Int64 DedSec35AD1 { get; set; }
                public Int64 ProfitLossSpecifiedBusFinal { get; set; }
                /// <summary>
                /// As with the other lists, null means omitted and an empty list becomes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                /// <summary>
                /// Each list item serializes as an object with a single string key, for example
                /// {"DedUs35ADSubSec5": "..."}.
                /// </summary>
                public class DedUs35ADSubSec5DtlsJson
                {
                    public string DedUs35ADSubSec5 { get; set; }
                }
            }
            /// <summary>
            /// The three nested set-off objects are each optional and dropped when null, while the
            /// Int64 totals are always present.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public Int64 LossSetOffOnBusLoss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                public Int64 TotLossSetOffOnBus { get; set; }
                public Int64 LossRemainSetOffOnBus { get; set; }
                /// <summary>
                /// Nested inside this class, so outside code must name it
                /// BusSetoffCurrYrJSon.ProfGainUs115BJSon. Its three fields match
                /// SpeculativeIncJSon and SpecifiedIncJSon.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
            }
            /// <summary>
            /// Same shape as SpecifiedIncJSon and ProfGainUs115BJSon, but a distinct type, so
            /// values cannot be assigned across them.
            /// </summary>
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
            /// <summary>
            /// Entry point for the plant and machinery depreciation structure: ScheduleDPM, then
            /// PlantMachinery, then the Rate15, Rate30, Rate40 or Rate45 object, then
            /// DepreciationDetail.
            /// </summary>
            public class ScheduleDPMJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }
                /// <summary>
                /// Only the rates that are set appear in the JSON; each unset rate property is null
                /// and omitted.
                /// </summary>
                public class PlantMachineryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }
                    /// <summary>
                    /// Inside this class the name DepreciationDetailDPMJson resolves to the sibling
                    /// class declared in PlantMachineryJSon. Rate15, Rate30 and Rate40 therefore
                    /// get the full detail with the addition and half-rate fields.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }
                    /// <summary>
                    /// This class declares its own nested DepreciationDetailDPMJson. C# name lookup
                    /// finds that inner class first, so Rate45 uses the shorter detail.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        /// <summary>
                        /// This property type is the inner
                        /// Rate45DtlsJSon.DepreciationDetailDPMJson, not the one used by
                        /// RateDtlsJSon. Input keys such as AdditionsGrThan180Days are therefore
                        /// ignored when reading Rate45 JSON.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        /// <summary>
                        /// This detail has only WDV, realization, full-rate, disallowance, sale and
                        /// capital gain amounts. It lacks the addition and half-rate fields of the
                        /// other DepreciationDetailDPMJson.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public Int64 WDVFirstDay { get; set; }
                            public Int64 RealizationTotalPeriod { get; set; }
                            public Int64 FullRateDeprAmt { get; set; }
                            public Int64 DepreciationAtFullRate { get; set; }
                            public Int64 TotalDepreciation { get; set; }
                            public Int64 DepDisAllowUs38_2 { get; set; }
                            public Int64 NetAggregateDepreciation { get; set; }
                            public Int64 ProportionateAggDepreciation { get; set; }
                            public Int64 ExpdrOnTrforSaleAsset { get; set; }
                            public Int64 CapGainUs50 { get; set; }
                            public Int64 WDVLastDay { get; set; 
                            }

                        }
                    }
                    /// <summary>
                    /// This is the detail used by Rate15, Rate30 and Rate40. Compared with
                    /// Depreciationdetail5JSon, it adds the three AddlnDepr fields.
                    /// </summary>
                    public class DepreciationDetailDPMJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        /// <summary>
                        /// The additions and realizations are split into a full-rate group and a
                        /// half-rate group. No arithmetic between them is done in this class.
                        /// </summary>
                        public Int64 AdditionsGrThan180Days { get; set; }
                        public Int64 RealizationTotalPeriod { get; set; }
                        public Int64 FullRateDeprAmt { get; set; }
                        public Int64 AdditionsLessThan180Days { get; set; }
                        public Int64 RealizationPeriodDuringYear { get; set; }
                        public Int64 HalfRateDeprAmt { get; set; }
                        public Int64 DepreciationAtFullRate { get; set; }
                        public Int64 DepreciationAtHalfRate { get; set; }
                        public Int64 AddlnDeprOnGT180DayAdditions { get; set; }
                        public Int64 AddlnDeprDuringYearAdditions { get; set; }
                        public Int64 AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public Int64 TotalDepreciation { get; set; }
                        public Int64 DepDisAllowUs38_2 { get; set; }
                        public Int64 NetAggregateDepreciation { get; set; }
                        public Int64 ProportionateAggDepreciation { get; set; }
                        public Int64 ExpdrOnTrforSaleAsset { get; set; }
                        public Int64 CapGainUs50 { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }
                }
            }
            /// <summary>
            /// Each asset group is an optional object omitted when null. Within a group, each rate
            /// object holds one DepreciationDetail.
            /// </summary>
            public class ScheduleDOAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LandJSon Land { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingJSon Building { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FurnitureFittingsJSon FurnitureFittings { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntangibleAssetsJSon IntangibleAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShipsJSon Ships { get; set; }
                /// <summary>
                /// Land carries only opening and closing WDV amounts, with no rate object between
                /// LandJSon and its detail.
                /// </summary>
                public class LandJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }
                    /// <summary>
                    /// Two amounts only; a missing key in the input reads as 0.
                    /// </summary>
                    public class DepreciationDetailForLandJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }
                }
                /// <summary>
                /// Shared detail shape for the Building rates, FurnitureFittings, IntangibleAssets
                /// and Ships. Changing a field here changes the JSON of all of them.
                /// </summary>
                public class Depreciationdetail5JSon
                {
                    public Int64 WDVFirstDay { get; set; }
                    public Int64 AdditionsGrThan180Days { get; set; }
                    public Int64 RealizationTotalPeriod { get; set; }
                    public Int64 FullRateDeprAmt { get; set; }
                    public Int64 AdditionsLessThan180Days { get; set; }
                    public Int64 RealizationPeriodDuringYear { get; set; }
                    public Int64 HalfRateDeprAmt { get; set; }
                    public Int64 DepreciationAtFullRate { get; set; }
                    public Int64 DepreciationAtHalfRate { get; set; }
                    public Int64 TotalDepreciation { get; set; }
                    public Int64 DepDisAllowUs38_2 { get; set; }
                    public Int64 NetAggregateDepreciation { get; set; }
                    public Int64 ProportionateAggDepreciation { get; set; }
                    public Int64 ExpdrOnTrforSaleAsset { get; set; }
                    public Int64 CapGainUs50 { get; set; }
                    public Int64 WDVLastDay { get; set; }
                }
                /// <summary>
                /// The class names Rate5JSon, Rate10JSon and Rate401JSon never reach the JSON; the
                /// keys are the property names Rate5, Rate10 and Rate40.
                /// </summary>
                public class BuildingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }
                    /// <summary>
                    /// The property is named Rate40, so its JSON key is "Rate40" even though its
                    /// type is Rate401JSon.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate401JSon Rate40 { get; set; }
                    public class Rate5JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                    public class Rate10JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                    public class Rate401JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
                /// <summary>
                /// FurnitureFittings has a single rate object, keyed "Rate10" in JSON.
                /// </summary>
                public class FurnitureFittingsJSon
                {
                    /// <summary>
                    /// The type is named Rate101 but the key written is the property name, Rate10.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }
                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
                /// <summary>
                /// Intangible assets have a single rate object, keyed "Rate25", which uses the
                /// shared Depreciationdetail5JSon.
                /// </summary>
                public class IntangibleAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntanRate25Json Rate25 { get; set; }
                    public class IntanRate25Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
                /// <summary>
                /// Same sixteen fields, in the same order, as Depreciationdetail5JSon.
                /// </summary>
                public class Depreciationdetail10
                {
                    public Int64 WDVFirstDay { get; set; }
                    public Int64 AdditionsGrThan180Days { get; set; }
                    public Int64 RealizationTotalPeriod { get; set; }
                    public Int64 FullRateDeprAmt { get; set; }
                    public Int64 AdditionsLessThan180Days { get; set; }
                    public Int64 RealizationPeriodDuringYear { get; set; }
                    public Int64 HalfRateDeprAmt { get; set; }
                    public Int64 DepreciationAtFullRate { get; set; }
                    public Int64 DepreciationAtHalfRate { get; set; }
                    public Int64 TotalDepreciation { get; set; }
                    public Int64 DepDisAllowUs38_2 { get; set; }
                    public Int64 NetAggregateDepreciation { get; set; }
                    public Int64 ProportionateAggDepreciation { get; set; }
                    public Int64 ExpdrOnTrforSaleAsset { get; set; }
                    public Int64 CapGainUs50 { get; set; }
                    public Int64 WDVLastDay { get; set; }
                }
                /// <summary>
                /// The type name ShopRate20Json is not serialized; the key is "Rate20", holding the
                /// shared Depreciationdetail5JSon detail.
                /// </summary>
                public class ShipsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShopRate20Json Rate20 { get; set; }
                    public class ShopRate20Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
            }
            /// <summary>
            /// Wraps one optional summary object, which is omitted when null.
            /// </summary>
            public class ScheduleDEPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }
            /// <summary>
            /// Plant and machinery and building summaries are nested objects broken down by rate.
            /// Furniture, intangible assets and ships are single Int64 amounts.
            /// </summary>
            public class SummaryFromDeprSchJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryJSon PlantMachinerySummary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryJSon BuildingSummary { get; set; }
                /// <summary>
                /// Being Int64 values, these three amounts are written even when 0, unlike the
                /// nested summaries above them.
                /// </summary>
                public Int64 FurnitureSummary { get; set; }
                public Int64 IntangibleAssetSummary { get; set; }
                public Int64 ShipsSummary { get; set; }
                /// <summary>
                /// Stored as given; not summed from the block totals.
                /// </summary>
                public Int64 TotalDepreciation { get; set; }
            }
            /// <summary>
            /// One block total per plant and machinery rate. These are the same rates as the Rate15
            /// to Rate45 properties of ScheduleDPMJson.PlantMachineryJSon, but no code copies
            /// values between them.
            /// </summary>
            public class PlantMachinerySummaryJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }
                public Int64 DeprBlockTot30Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 DeprBlockTot45Percent { get; set; }
                public Int64 TotPlntMach { get; set; }
            }
            public class BuildingSummaryJSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }
                public Int64 DeprBlockTot10Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 TotBuildng { get; set; }
            }
            /// <summary>
            /// Mirrors ScheduleDEPJSon but with separate CG-suffixed classes, so the JSON keys
            /// differ and the types cannot be exchanged.
            /// </summary>
            public class ScheduleDCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }
            /// <summary>
            /// Same field layout as SummaryFromDeprSchJSon apart from the CG-suffixed keys of the
            /// two nested objects.
            /// </summary>
            public class SummaryFromDeprSchCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }
                public Int64 FurnitureSummary { get; set; }
                public Int64 IntangibleAssetSummary { get; set; }
                public Int64 ShipsSummary { get; set; }
                public Int64 TotalDepreciation { get; set; }
            }
            /// <summary>
            /// Identical fields to PlantMachinerySummaryJSon, kept as a separate type.
            /// </summary>
            public class PlantMachinerySummaryCGJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }
                public Int64 DeprBlockTot30Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 DeprBlockTot45Percent { get; set; }
                public Int64 TotPlntMach { get; set; }
            }
            /// <summary>
            /// Identical fields to BuildingSummaryJSon; the class name BuildingSummaryCGHSon is not
            /// written to JSON.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }
                public Int64 DeprBlockTot10Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 TotBuildng { get; set; }
            }
            /// <summary>
            /// Holds a single optional DeductionUs35 object, omitted when null.
            /// </summary>
            public class ScheduleESRJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }
            public partial class DeductionUs35JSon
            {
                /// <summary>
                /// Each sub-section object is optional and dropped from the output when null. Since
                /// the class is partial, more members may come from other parts of it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iJSon Section35_1_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiJSon Section35_1_ii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiaJSon Section35_1_iia { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiiJSon Section35_1_iii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_ivJSon Section35_1_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2AAJSon Section35_2AA { get; set; }
            }
        }
    }
}
