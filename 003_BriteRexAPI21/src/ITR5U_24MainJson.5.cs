/*
 * Declares plain data classes that Newtonsoft.Json maps to and from the JSON for the
 * business-income, depreciation and deduction schedules held inside ITR5Json. The objects form a
 * tree: schedule classes hold properties of nested class types, which hold rate blocks, which in
 * turn hold detail records of long amounts. No class has methods or checks, so every amount is
 * stored exactly as set, defaults to 0, and no total is worked out from its parts. A few
 * properties carry NullValueHandling.Ignore so they drop out of the output when null. Several
 * nested classes share a name but are distinct types, and C# name lookup from each declaration
 * picks which one a property uses.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {


                public partial class CorpScheduleBPJson
                {
                    public partial class BusinessIncOthThanSpecJson
                    {
                        /// <summary>
                        /// When this object is null, the key is left out of the written JSON
                        /// entirely rather than written as null. Its type is the expense variant of
                        /// the per-head breakdown, which has no Dividend or OtherThanDividend
                        /// fields, so JSON carrying those keys for this object has nowhere to put
                        /// them.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        /// <summary>
                        /// Every long here defaults to 0. An amount that is never assigned is still
                        /// written as 0 rather than left out, so a consumer cannot tell "not given"
                        /// from "zero" by looking at these fields.
                        /// </summary>
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        /// <summary>
                        /// Running totals such as this one and TotAfterAddToPLDeprOthSpecInc or
                        /// TotDeductionAmts are ordinary settable properties; nothing in the class
                        /// keeps them in step with the line items above them, so whoever fills the
                        /// object must set each one.
                        /// </summary>
                        public long TotExpDebPL { get; set; }
                        public long AdjustedPLOthThanSpecBus { get; set; }
                        public long DepreciationDebPLCosAct { get; set; }
                        /// <summary>
                        /// Unlike ExpDebToPLOthHeadDtls, this nested object has no
                        /// NullValueHandling attribute, so when it is null the serializer's own
                        /// settings decide whether it is written as null or left out.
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
                        public long DeductUs32_1_iii { get; set; }
                        public long DebPLUs35ExcessAmt { get; set; }
                        public long AmtDisallUs40NowAllow { get; set; }
                        public long AmtDisallUs43BNowAllow { get; set; }
                        public long AnyOthAmtAllDeduct { get; set; }
                        public long DecProfIncLossAccICDSAdj { get; set; }
                        public long TotDeductionAmts { get; set; }
                        public long PLAftAdjDedBusOthThanSpec { get; set; }
                        /// <summary>
                        /// Like the other nested objects without the attribute, a null value here
                        /// follows the serializer's NullValueHandling setting rather than always
                        /// being dropped.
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
                    /// Holds flat long amounts plus one optional list, and is a separate type from
                    /// SpecBusinessIncJson, which has its own field names.
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        /// <summary>
                        /// ProfitLossSpecifiedBusiness and ProfitLossSpecifiedBusFinal are stored
                        /// separately and are not worked out from the additions and deductions next
                        /// to them.
                        /// </summary>
                        public long NetPLFrmSpecifiedBus { get; set; }
                        public long AddSec28to44DB { get; set; }
                        public long DedSec28to44DBOTDedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusiness { get; set; }
                        public long DedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusFinal { get; set; }
                        /// <summary>
                        /// A null list is left out of the output, while an empty list is written as
                        /// an empty JSON array, so null and empty reach the reader differently.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                        /// <summary>
                        /// Wraps a single string so that each list entry is written as an object,
                        /// for example {"DedUs35ADSubSec5": "x"}, instead of as a bare string.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            /// <summary>
                            /// A string property with no attribute, so a null value here is handled
                            /// by the serializer's settings, unlike the list that holds these
                            /// entries.
                            /// </summary>
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }

                    /// <summary>
                    /// Four flat amounts with no nested objects; AdjustedPLFrmSpecuBus is not
                    /// computed from the other three.
                    /// </summary>
                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }

                    /// <summary>
                    /// TotDeemedProfitBusUs sits beside the per-section amounts, but the class does
                    /// not add them up, so it can disagree with their sum if it is set carelessly.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44DA { get; set; }
                        public long FirstSchTActOther { get; set; }
                        /// <summary>
                        /// Written as 0 unless it is set, even when the section amounts above are
                        /// not zero.
                        /// </summary>
                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Its total field is independent of the two allowance fields; for example,
                    /// setting 100 and 50 leaves TotDeprAllowITAct at 0 until it is assigned.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }

                    /// <summary>
                    /// Has two more fields than SchBpHeadsIncTypeExpenseJson (Dividend and
                    /// OtherThanDividend); the two classes are not related by inheritance and
                    /// cannot be swapped for each other.
                    /// </summary>
                    public class SchBpHeadsIncTypeJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        /// <summary>
                        /// One of the two fields this class adds over the expense variant.
                        /// </summary>
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }

                    /// <summary>
                    /// The per-head shape used for ExpDebToPLOthHeadDtls; it has only the six
                    /// shared fields.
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
                    /// One long per rule, each defaulting to 0; there is no total field in this
                    /// class.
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
                    /// One long per section; unlike DeemedProfitBusUsJson it carries no total
                    /// field.
                    /// </summary>
                    public class ProfitLossInclRefrdSecJson
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                        public long FirstSchITActOthr115B { get; set; }
                    }
                    /// <summary>
                    /// Mixes flat amounts with one optional nested object; TotExempInc is stored as
                    /// given, not added up from the fields before it.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        /// <summary>
                        /// Left out of the written JSON when null, so a return with no detail block
                        /// produces no key for it at all.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }
                        /// <summary>
                        /// Holds a single name-and-amount pair directly, plus an optional list of
                        /// further pairs shaped the same way.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public string OperatingDividendName { get; set; }
                            public long OperatingDividendAmt { get; set; }
                            /// <summary>
                            /// A null list is dropped from the output; an empty list is still
                            /// written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            /// <summary>
                            /// Each entry becomes one JSON object with a name and an amount;
                            /// nothing checks that names are unique, so duplicates are kept as
                            /// given.
                            /// </summary>
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                    }
                }

                /// <summary>
                /// The plant-and-machinery depreciation schedule: a single PlantMachinery object
                /// holding one block per rate.
                /// </summary>
                public class ScheduleDPMJson
                {
                    /// <summary>
                    /// No attribute here, so a null PlantMachinery is written according to the
                    /// serializer's NullValueHandling setting.
                    /// </summary>
                    public PlantMachineryJSon PlantMachinery { get; set; }
                    /// <summary>
                    /// Rate15, Rate30 and Rate40 share one wrapper type, while Rate45 uses its own
                    /// wrapper whose detail record is a different class.
                    /// </summary>
                    public class PlantMachineryJSon
                    {
                        /// <summary>
                        /// The detail record inside this wrapper is
                        /// PlantMachineryJSon.DepreciationDetailDPMJson, which includes the
                        /// additions and half-rate fields.
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }
                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        /// <summary>
                        /// Because Rate45DtlsJSon declares its own nested
                        /// DepreciationDetailDPMJson, C# name lookup inside that wrapper finds the
                        /// inner class first. Rate45.DepreciationDetail therefore has no
                        /// AdditionsGrThan180Days, HalfRateDeprAmt or additional-depreciation
                        /// fields, and those keys in the JSON for this block have no property to
                        /// fill.
                        /// </summary>
                        public Rate45DtlsJSon Rate45 { get; set; }

                        /// <summary>
                        /// Its only property is dropped from the output when null, so an unset rate
                        /// block is written as an empty object {}.
                        /// </summary>
                        public class RateDtlsJSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        /// <summary>
                        /// Like RateDtlsJSon, a null detail here produces an empty object, but the
                        /// detail type is the inner, shorter class.
                        /// </summary>
                        public class Rate45DtlsJSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                            /// <summary>
                            /// A cut-down copy of the outer DepreciationDetailDPMJson with no
                            /// additions, half-rate or additional-depreciation fields; the two
                            /// classes share no base type, so an instance of one cannot be assigned
                            /// to the other.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                public long WDVFirstDay { get; set; }
                                /// <summary>
                                /// A long can never be null, so this attribute never leaves the
                                /// value out when writing; a 0 is still written. When reading, a
                                /// JSON null for this key is skipped and leaves the default 0,
                                /// where without the attribute a null would fail to convert to
                                /// long.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public long AdjustmentSec115BAC { get; set; }
                                /// <summary>
                                /// Same effect as on AdjustmentSec115BAC: always written, and a
                                /// JSON null is ignored on read.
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
                        /// The fuller detail record, used by the 15, 30 and 40 percent blocks
                        /// through RateDtlsJSon.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            /// <summary>
                            /// As in the inner class, this attribute on a long never omits the
                            /// value; it only makes a JSON null be ignored on read, leaving the
                            /// value at 0.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long AdjustmentSec115BAC { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long Total { get; set; }
                            /// <summary>
                            /// Additions, realizations and the full- and half-rate figures sit side
                            /// by side; nothing here derives TotalDepreciation or WDVLastDay from
                            /// them, so each must be set explicitly.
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
                /// The schedule for other asset classes: land, buildings, furniture, intangibles
                /// and ships, each with its own rate blocks.
                /// </summary>
                public class ScheduleDOAJson
                {
                    /// <summary>
                    /// None of the five asset properties has a null-handling attribute, so null
                    /// assets follow the serializer's settings.
                    /// </summary>
                    public LandJSon Land { get; set; }
                    public BuildingJSon Building { get; set; }
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                    public ShipsJSon Ships { get; set; }

                    /// <summary>
                    /// Land has no rate blocks; its detail holds only opening and closing
                    /// written-down values.
                    /// </summary>
                    public class LandJSon
                    {
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                        /// <summary>
                        /// Only two fields, unlike DepreciationDetailDOAJson, so land JSON carrying
                        /// any depreciation amounts has nowhere to store them.
                        /// </summary>
                        public class DepreciationDetailForLandJSon
                        {
                            public long WDVFirstDay { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }

                    /// <summary>
                    /// Three rate wrappers, each a separate nested class that wraps the same shared
                    /// DepreciationDetailDOAJson.
                    /// </summary>
                    public class BuildingJSon
                    {
                        public Rate5JSon Rate5 { get; set; }
                        public Rate10JSon Rate10 { get; set; }
                        public Rate40JSon Rate40 { get; set; }

                        /// <summary>
                        /// A null detail is left out, so an unset rate is written as {}.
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
                    /// Its Rate10JSon is declared inside this class, so it is a different type from
                    /// BuildingJSon.Rate10JSon even though both have the same shape.
                    /// </summary>
                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }

                        /// <summary>
                        /// Name lookup inside FurniturefittingsJSon finds this class, not the
                        /// building one, for the Rate10 property.
                        /// </summary>
                        public class Rate10JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    /// <summary>
                    /// A single rate block, wrapping the shared DOA detail record.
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
                    /// A single rate block, wrapping the shared DOA detail record.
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
                    /// Shared by every rate wrapper in this schedule; it has no
                    /// AdjustmentSec115BAC, Total or additional-depreciation fields, unlike the
                    /// plant-and-machinery detail.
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
                /// Holds only the summary object, with nothing else at the top level.
                /// </summary>
                public class ScheduleDEPJson
                {
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }

                /// <summary>
                /// Mixes nested summaries for plant and buildings with flat long amounts for the
                /// other assets.
                /// </summary>
                public class SummaryfromdeprschJSon
                {
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    /// <summary>
                    /// Not computed from the summaries above; for example, a plant total of 100 and
                    /// a building total of 50 still leave this at 0 until it is set.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                }

                /// <summary>
                /// One long per rate block plus TotPlntMach, which is not summed automatically.
                /// </summary>
                public class PlantmachinerysummaryJSon
                {
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }

                /// <summary>
                /// One long per rate block plus TotBuildng, which is stored as set.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }

                /// <summary>
                /// Same layout as ScheduleDEPJson, but it uses its own set of summary classes.
                /// </summary>
                public class ScheduleDCGJson
                {
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }

                /// <summary>
                /// Matches SummaryfromdeprschJSon field for field, but the two are separate types,
                /// so values have to be copied across one property at a time.
                /// </summary>
                public class SummaryfromdeprschcgJSon
                {
                    public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }
                    public BuildingsummarycgJSon BuildingSummaryCG { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    public long TotalDepreciation { get; set; }
                }

                /// <summary>
                /// Same fields as PlantmachinerysummaryJSon; the types cannot be swapped for each
                /// other.
                /// </summary>
                public class PlantmachinerysummarycgJSon
                {
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }

                /// <summary>
                /// Same fields as BuildingsummaryJSon, declared as a separate type.
                /// </summary>
                public class BuildingsummarycgJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }

                public partial class ScheduleESRJson
                {
                    /// <summary>
                    /// No attribute, so a null DeductionUs35 is written according to the
                    /// serializer's settings.
                    /// </summary>
                    public DeductionUs35JSon DeductionUs35 { get; set; }

                    public partial class DeductionUs35JSon
                    {
                        /// <summary>
                        /// Each section property wraps one DeductUs35 object; the JSON key for each
                        /// is the C# property name, for example Section35_1_i, not the class name.
                        /// </summary>
                        public Section35_1_IJSon Section35_1_i { get; set; }
                        public Section35_1_IiJSon Section35_1_ii { get; set; }
                        public Section35_1_IiaJSon Section35_1_iia { get; set; }
                        public Section35_1_IiiJSon Section35_1_iii { get; set; }
                        public Section35_1_IvJSon Section35_1_iv { get; set; }
                        public Section35_2AAJSon Section35_2AA { get; set; }
                        public Section35_2ABJSon Section35_2AB { get; set; }
                        public Section35_CCCJSon Section35_CCC { get; set; }
                        public Section35_CCDJSon Section35_CCD { get; set; }
                        public Totus35JSon TotUs35 { get; set; }


                        /// <summary>
                        /// Seven of the section wrappers are declared here with the same
                        /// single-property shape; each is still its own type.
                        /// </summary>
                        public class Section35_1_IJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_1_IiJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_1_IiaJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_1_IiiJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Section35_1_IvJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }

                        /// <summary>
                        /// Same one-property shape as the Section35_1 wrappers above.
                        /// </summary>
                        public class Section35_2AAJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Section35_2ABJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                    }
                }
            }
        }
    }
}
