/*
 * Declares plain data classes that Newtonsoft.Json maps to and from nested objects of a larger
 * JSON document. They hold amounts grouped by schedule, asset class, rate and section, and there
 * is no logic in them. Each property is read and written under its own name as the JSON key, and
 * the nesting of the classes mirrors the nesting of the JSON objects. Some detail shapes are
 * shared, so one class can be filled at many paths. Reference properties marked
 * NullValueHandling.Ignore are left out when null; unmarked ones are written as JSON null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class CorpScheduleBPJson
                {
                    public partial class IncSpecifiedBusinessJson
                    {
                        /// <summary>
                        /// With Ignore, a null list is omitted when writing, and a JSON null is
                        /// skipped when reading, which leaves the property null. An empty list is
                        /// still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                        /// <summary>
                        /// Each list entry is an object with a single string member, kept exactly
                        /// as received; nothing converts it to a number.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }

                    /// <summary>
                    /// Every amount in this class is a long, a value type. A key absent from the
                    /// JSON leaves the field at 0, and the field is written even when it is 0, so a
                    /// reader cannot tell a missing figure from a zero.
                    /// </summary>
                    public  class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long  AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        /// <summary>
                        /// Stored as supplied. No member here computes it from the other three
                        /// fields, so changing them does not update it.
                        /// </summary>
                        public long  AdjustedPLFrmSpecuBus { get; set; }
                    }
                    /// <summary>
                    /// Holds one amount per listed section plus a total. A caller sets each field
                    /// on its own, and JSON keys match the property names.
                    /// </summary>
                    public  class DeemedProfitBusUsJson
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
                        /// Plain stored field, not a computed sum, so it stays 0 unless the JSON or
                        /// the caller sets it.
                        /// </summary>
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    /// <summary>
                    /// Two sub-clause amounts and a total, all set independently, with no check
                    /// that they agree.
                    /// </summary>
                    public  class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
                    /// <summary>
                    /// Holds one amount per income head, including two dividend splits and three
                    /// 115BB-series amounts.
                    /// </summary>
                    public  class SchBpHeadsIncTypeJson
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
                    /// Same keys as the income class except Dividend and OtherThanDividend. If JSON
                    /// carrying those two keys is read into this class, they are dropped, because
                    /// Newtonsoft ignores unknown members by default.
                    /// </summary>
                    public  class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    /// <summary>
                    /// One amount per rule. A rule key missing from the input deserializes to 0.
                    /// </summary>
                    public  class ProfitFrmActCvrdJson
                    {
                        public long  ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    /// <summary>
                    /// Pairs one-for-one with the deemed-profit fields above, except that it has no
                    /// total and its last field has a different name, so the two classes cannot be
                    /// read from the same JSON without losing that field.
                    /// </summary>
                    public  class ProfitLossInclRefrdSecJson
                    {
                            public long  ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                        public long FirstSchITActOthr115B { get; set; }

                    }
                    /// <summary>
                    /// Mixes flat long amounts, which are always written, with one optional nested
                    /// object that is omitted when null.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public long OthExempInc { get; set; }
                        /// <summary>
                        /// Stored as given; it is not derived here from the firm, AOP and other
                        /// amounts.
                        /// </summary>
                        public long TotExempInc { get; set; }
                        /// <summary>
                        /// Keeps one named amount in its own two fields and any further name/amount
                        /// pairs in the optional list below, so the first pair and the rest travel
                        /// by different keys.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public string OperatingDividendName { get; set; }
                            public long OperatingDividendAmt { get; set; }
                            /// <summary>
                            /// A null list is dropped from the output, while an empty list is
                            /// written as [].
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
                /// <summary>
                /// PlantMachinery has no Ignore attribute, so when it is null the output contains
                /// "PlantMachinery": null rather than leaving the key out.
                /// </summary>
                public class ScheduleDPMJson
                {
                    public PlantMachineryJSon PlantMachinery { get; set; }
                    public class PlantMachineryJSon
                    {
                        /// <summary>
                        /// Rate15, Rate30 and Rate40 share one wrapper class, while Rate45 uses its
                        /// own. Each of the four is set independently, and any of them may be null.
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }
                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        public Rate45DtlsJSon Rate45 { get; set; }

                        /// <summary>
                        /// Here DepreciationDetailDPMJson resolves to the class declared directly
                        /// in PlantMachineryJSon, the fuller shape with the 180-day split,
                        /// half-rate and additional depreciation fields.
                        /// </summary>
                        public class RateDtlsJSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        /// <summary>
                        /// Inside this class the same type name resolves to the nested class below,
                        /// because C# takes the innermost declaration first. So Rate45 detail has
                        /// no addition, half-rate or additional depreciation fields, and any such
                        /// keys in its JSON are dropped when reading.
                        /// </summary>
                        public class Rate45DtlsJSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                            /// <summary>
                            /// The shorter detail shape used only under Rate45.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                public long WDVFirstDay { get; set; }
                                /// <summary>
                                /// A long is never null, so this attribute has no value to skip.
                                /// The field is still written, as 0 when unset.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public long AdjustmentSec115BAC { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public long Total { get; set; }
                                public long RealizationTotalPeriod { get; set; }
                                /// <summary>
                                /// Only a full-rate amount and full-rate depreciation appear in
                                /// this shape, with no half-rate counterpart.
                                /// </summary>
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
                        /// The fuller detail shape shared by Rate15, Rate30 and Rate40.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            /// <summary>
                            /// As above, the attribute cannot drop a long, so this adjustment is
                            /// always present in the output.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long AdjustmentSec115BAC { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public long Total { get; set; }
                            /// <summary>
                            /// Additions are split at a 180-day threshold. Each side has its own
                            /// realization and rate amount, and full-rate and half-rate
                            /// depreciation sit side by side.
                            /// </summary>
                            public long AdditionsGrThan180Days { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long AdditionsLessThan180Days { get; set; }
                            public long RealizationPeriodDuringYear { get; set; }
                            public long HalfRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long DepreciationAtHalfRate { get; set; }
                            /// <summary>
                            /// Three additional depreciation fields, one for each addition group,
                            /// all stored independently of TotalDepreciation.
                            /// </summary>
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
                /// Land carries only opening and closing values, while the other four asset classes
                /// hold rate wrappers. The JSON keys follow the property names, for example
                /// FurnitureFittings, not the class names.
                /// </summary>
                public class ScheduleDOAJson
                {
                    public LandJSon Land { get; set; }
                    public BuildingJSon Building { get; set; }
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                    public ShipsJSon Ships { get; set; }
                    public class LandJSon
                    {
                        /// <summary>
                        /// Unlike the rate wrappers, this property has no Ignore attribute, so a
                        /// null detail is written as JSON null.
                        /// </summary>
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                        public class DepreciationDetailForLandJSon
                        {
                            public long WDVFirstDay { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                    public class BuildingJSon
                    {
                        /// <summary>
                        /// Each building rate has its own wrapper class, but all three point at the
                        /// shared DepreciationDetailDOAJson below.
                        /// </summary>
                        public Rate5JSon Rate5 { get; set; }
                        public Rate10JSon Rate10 { get; set; }
                        public Rate40JSon Rate40 { get; set; }

                        public class Rate5JSon
                        {
                            /// <summary>
                            /// A null detail is omitted, so a rate with no data appears as an empty
                            /// object if the wrapper itself is set.
                            /// </summary>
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
                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }

                        /// <summary>
                        /// This Rate10JSon is a different type from the one inside BuildingJSon
                        /// despite the same name. Each is reached through its enclosing class.
                        /// </summary>
                        public class Rate10JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    public class IntangibleassetsJSon
                    {
                        public Rate25JSon Rate25 { get; set; }

                        /// <summary>
                        /// The single rate held for intangible assets, with the same optional
                        /// detail pattern as the other rate wrappers.
                        /// </summary>
                        public class Rate25JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    public class ShipsJSon
                    {
                        public Rate20JSon Rate20 { get; set; }

                        /// <summary>
                        /// The single rate held for ships, using the shared detail class.
                        /// </summary>
                        public class Rate20JSon
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// The shared detail for every rate in this schedule. It has the fuller
                    /// plant-and-machinery field set minus AdjustmentSec115BAC, Total and the three
                    /// additional depreciation fields.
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
                        /// <summary>
                        /// Stored as supplied; nothing here adds the full-rate and half-rate
                        /// amounts together.
                        /// </summary>
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }
                public class ScheduleDEPJson
                {
                    /// <summary>
                    /// A single wrapper level, so every summary value sits under the
                    /// SummaryFromDeprSch key.
                    /// </summary>
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }
                public class SummaryfromdeprschJSon
                {
                    /// <summary>
                    /// Plant, machinery and building summaries are nested objects with one field
                    /// per rate, while furniture, intangible assets and ships are single amounts.
                    /// </summary>
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    public long TotalDepreciation { get; set; }
                }

                public class PlantmachinerysummaryJSon
                {
                    /// <summary>
                    /// One total per rate block, matching the Rate15, Rate30, Rate40 and Rate45
                    /// properties of PlantMachineryJSon. Nothing links them, so each must be copied
                    /// across by the caller.
                    /// </summary>
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }
                /// <summary>
                /// Three rate totals matching the Rate5, Rate10 and Rate40 properties of
                /// BuildingJSon, plus an overall figure that is stored, not summed.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }
                public class ScheduleDCGJson
                {
                    /// <summary>
                    /// This has the same field set as the depreciation summary but uses separate
                    /// types and keys ending in CG. For example, JSON holding PlantMachinerySummary
                    /// read into this class leaves PlantMachinerySummaryCG null, because the
                    /// unmatched key is ignored.
                    /// </summary>
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }

                public class SummaryfromdeprschcgJSon
                {
                    /// <summary>
                    /// Neither nested summary has an Ignore attribute, so null values are written
                    /// as JSON null.
                    /// </summary>
                    public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }
                    public BuildingsummarycgJSon BuildingSummaryCG { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    public long TotalDepreciation { get; set; }
                }

                public class PlantmachinerysummarycgJSon
                {
                    /// <summary>
                    /// Same four rate totals as the non-CG plant summary, kept as a distinct type.
                    /// </summary>
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }
                public class BuildingsummarycgJSon
                {
                    /// <summary>
                    /// Same three rate totals as the non-CG building summary, kept as a distinct
                    /// type.
                    /// </summary>
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }
                public class ScheduleESRJson
                {
                    /// <summary>
                    /// Holds nine section wrappers and a total, each a distinct class with one
                    /// DeductUs35 property of the shared Deductus35JSon type. None carries Ignore,
                    /// so unset sections serialize as null.
                    /// </summary>
                    public DeductionUs35JSon DeductionUs35 { get; set; }
                    public class DeductionUs35JSon
                    {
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
                        /// Each wrapper adds one nesting level, so a value sits at a path like
                        /// DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL.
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
                        public class Section35_2AAJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_2ABJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_CCCJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_CCDJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        /// <summary>
                        /// The total uses the same three-field shape as the sections and is stored,
                        /// not accumulated from them.
                        /// </summary>
                        public class Totus35JSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                       
                    }
                }
                /// <summary>
                /// The three amounts shared by every section wrapper. A change to this class
                /// changes all ten section shapes at once.
                /// </summary>
                public class Deductus35JSon
                {
                    public long AmtDebPL { get; set; }
                    public long AmtUs35Allowable { get; set; }
                    public long ExcessAmtOverDebPL { get; set; }
                }
                public partial class ScheduleCGJson
                {
                    /// <summary>
                    /// ShortTermCapGain and LongTermCapGain have no Ignore attribute, so a null
                    /// value is written as JSON null.
                    /// </summary>
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    public long SumOfCGIncm { get; set; }
                    public long IncmFromVDATrnsf { get; set; }
                    /// <summary>
                    /// Stored as given, alongside the separate sum and transfer amounts, with no
                    /// calculation between them here.
                    /// </summary>
                    public long IncChargeableHeadCapGain { get; set; }

                    /// <summary>
                    /// Only this claim object is omitted when null. CurrYrLosses and AccruOrRecOfCG
                    /// below are written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }
                    public CurrYrLossesJson CurrYrLosses { get; set; }

                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                    public partial class ShortTermCapGainJSon
                    {
                        /// <summary>
                        /// Optional: dropped from the output when null, and left null when the
                        /// input has a JSON null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                        /// <summary>
                        /// No Ignore here, so a null list is written as null and an empty list as
                        /// [].
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                        public NRISecur115ADJson NRISecur115AD { get; set; }
                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                        /// <summary>
                        /// The string flag and the optional UnutilizedCg object are set separately.
                        /// No member here ties the flag's value to whether the object is present.
                        /// </summary>
                        public string UnutilizedStcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        /// <summary>
                        /// Three deemed amounts, each stored independently, including the one named
                        /// as a total.
                        /// </summary>
                        public long  AmtDeemedStcg { get; set; }
                        public long AmtDeemedStcg45iv { get; set; }
                        public long TotalAmtDeemedStcg { get; set; }
                        /// <summary>
                        /// Four pass-through amounts, one general and three split by rate label.
                        /// Each defaults to 0 when its key is absent.
                        /// </summary>
                        public long  PassThrIncNatureSTCG { get; set; }
                        public long  PassThrIncNatureSTCG15Per { get; set; }
                        public long  PassThrIncNatureSTCG30Per { get; set; }
                        public long PassThrIncNatureSTCGAppRate { get; set; }
                        /// <summary>
                        /// Omitted when null, while the two DTAA totals after it are always
                        /// written.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                        public long TotalAmtTaxUsDTAAStcg { get; set; }
                        /// <summary>
                        /// Stored as supplied, not summed from the fields above.
                        /// </summary>
                        public long TotalSTCG { get; set; }
                        public partial class SlumpSaleInStcgJson
                        {
                            /// <summary>
                            /// Five amounts describing a slump sale. Each is a long, so absent keys
                            /// read as 0.
                            /// </summary>
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long CapgainonAssets { get; set; }

                        }
                    }
                  

                }
            }
        }
    }
}
