/*
 * Defines plain data classes that Newtonsoft.Json maps to and from nested JSON objects. Each class
 * matches one object, and each property matches one key, named by default exactly as the property.
 * The nesting runs from ITR5Json through the schedule classes ScheduleDOAJson, ScheduleDEPJson,
 * ScheduleDCGJson, ScheduleESRJson and ScheduleCGJson down to wrapper and detail objects. No
 * member computes amounts. A long is 0 when its key is absent on reading, and a nested object is
 * null. Output is shaped by two library conventions: JsonProperty with NullValueHandling.Ignore
 * drops a null object, and ShouldSerialize methods drop empty date strings.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.ComponentModel.DataAnnotations;

namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleDOAJson
                {
                    public partial class BuildingJSon
                    {
                        public partial class Rate40JSon
                        {
                        }
                    }

                    /// <summary>
                    /// Holds one depreciation rate for a single block. The property name Rate10
                    /// becomes the JSON key, so renaming it changes the document produced, while
                    /// the nested type name does not matter to the serializer.
                    /// </summary>
                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }
                        public class Rate10JSon
                        {
                            /// <summary>
                            /// This is the same detail type used by the Rate25 and Rate20 wrappers
                            /// below, so a change to DepreciationDetailDOAJson changes all three
                            /// blocks at once.
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    /// <summary>
                    /// Follows the same pattern as FurniturefittingsJSon: one rate wrapper holding
                    /// a single DepreciationDetail object, here under the key Rate25.
                    /// </summary>
                    public class IntangibleassetsJSon
                    {
                        public Rate25JSon Rate25 { get; set; }
                        public class Rate25JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    /// <summary>
                    /// A third block of the same pattern, keyed Rate20. The wrapper types are
                    /// distinct classes, so an instance of one rate wrapper cannot be assigned to
                    /// another block's property.
                    /// </summary>
                    public class ShipsJSon
                    {
                        public Rate20JSon Rate20 { get; set; }
                        public class Rate20JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    /// <summary>
                    /// Carries the figures for one depreciation block as whole-number long values.
                    /// Nothing here checks or derives one field from another, so totals such as
                    /// TotalDepreciation or WDVLastDay are only as consistent as the code that
                    /// fills them.
                    /// </summary>
                    public class DepreciationDetailDOAJson
                    {
                        /// <summary>
                        /// A key missing from the input JSON leaves its long at 0, which cannot be
                        /// told apart from an explicit 0 after reading.
                        /// </summary>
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
                /// Only wraps the summary object. No attribute here overrides null handling, so a
                /// null SummaryFromDeprSch is written according to the serializer's null setting.
                /// </summary>
                public class ScheduleDEPJson
                {
                      /// <summary>
                      /// The JSON key comes from the property name SummaryFromDeprSch, not from the
                      /// class name, so the different capitalisation of the type is harmless.
                      /// </summary>
                      public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }

                /// <summary>
                /// Mixes nested summaries for two blocks with flat long totals for three others. It
                /// has the same members as SummaryfromdeprschcgJSon but is a separate type, so
                /// copying between them must be done field by field.
                /// </summary>
                public class SummaryfromdeprschJSon
                {
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    /// <summary>
                    /// These are plain longs rather than objects: each of these three blocks
                    /// carries one summary amount, while the plant-machinery and building summaries
                    /// are broken down by percentage below.
                    /// </summary>
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    public long TotalDepreciation { get; set; }
                }

                /// <summary>
                /// Holds one long per percentage block plus TotPlntMach. The total is stored as
                /// given and is not recomputed from the four block values.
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
                /// Same idea with three percentage blocks. Keys such as DeprBlockTot5Percent and
                /// TotBuildng must keep their exact spelling, because the property names are the
                /// JSON keys.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }

                /// <summary>
                /// Mirrors ScheduleDEPJson, but its summary property is SummaryFromDeprSchCG and
                /// its types carry the CG suffix.
                /// </summary>
                public class ScheduleDCGJson
                {
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }

                /// <summary>
                /// Matches SummaryfromdeprschJSon field for field, except that the two nested
                /// summaries use the CG types and the CG-suffixed keys PlantMachinerySummaryCG and
                /// BuildingSummaryCG.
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
                /// Has the same members as PlantmachinerysummaryJSon but is its own type, so a
                /// change to one does not carry over to the other.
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
                /// Has the same members as BuildingsummaryJSon, including the TotBuildng spelling,
                /// and likewise changes independently of it.
                /// </summary>
                public class BuildingsummarycgJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }

                /// <summary>
                /// Nests the DeductUs35 object, which holds one entry per listed section plus a
                /// total entry.
                /// </summary>
                public class ScheduleESRJson
                {
                    public DeductionUs35JSon DeductionUs35 { get; set; }

                    /// <summary>
                    /// Has ten properties: nine section entries plus TotUs35. Each is typed by its
                    /// own small wrapper class that holds a single Deductus35JSon, and that wrapper
                    /// layer puts an extra DeductUs35 key inside each section object in the JSON.
                    /// </summary>
                    public class DeductionUs35JSon
                    {
                        /// <summary>
                        /// Property names such as Section35_1_i become keys exactly as written,
                        /// underscores and lower-case suffixes included. The wrapper type names use
                        /// different casing, which the serializer ignores.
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
                        /// <summary>
                        /// The total entry has the same three-amount shape as each section. Nothing
                        /// in these classes adds the sections together to fill it.
                        /// </summary>
                        public Totus35JSon TotUs35 { get; set; }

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
                        /// TotUs35 uses the same wrapper pattern as the sections, so the total
                        /// reaches JSON as TotUs35.DeductUs35 with three amounts.
                        /// </summary>
                        public class Totus35JSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                     }
                }

                /// <summary>
                /// A shared amount record for every section and for the total. AmtDebPL,
                /// AmtUs35Allowable and ExcessAmtOverDebPL are stored independently, so any
                /// relationship between them must be kept by the code that sets them.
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
                    /// Holds the short-term and long-term details, one chargeable amount and three
                    /// further objects. Of the objects at this level, only DeducClaimInfo is
                    /// dropped from output when null.
                    /// </summary>
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    public long IncChargeableHeadCapGain { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore leaves the DeducClaimInfo key out entirely when the
                    /// property is null, instead of writing a JSON null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }
                    public CurrYrLossesJson CurrYrLosses { get; set; }
                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                    /// <summary>
                    /// Type names here resolve first to classes nested inside ShortTermCapGainJSon.
                    /// So SaleofLandBuild below is the short-term variant, not the one declared
                    /// under LongTermCapGainJson.
                    /// </summary>
                    public class ShortTermCapGainJSon
                    {
                        /// <summary>
                        /// A null SaleofLandBuild is left out of the output rather than written as
                        /// null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                        /// <summary>
                        /// A list, so several entries can be held. A null list follows the
                        /// serializer's null setting, while an empty list is written as an empty
                        /// JSON array.
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                        public NRISecur115ADJson NRISecur115AD { get; set; }
                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                        /// <summary>
                        /// Kept as a string, so its values pass through unchecked. UnutilizedCg
                        /// below is omitted when null, but this flag has no such attribute.
                        /// </summary>
                        public string UnutilizedStcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedStcg { get; set; }
                        public long AmtDeemedStcg45iv { get; set; }
                        public long TotalAmtDeemedStcg { get; set; }
                        public long PassThrIncNatureSTCG { get; set; }
                        public long PassThrIncNatureSTCG15Per { get; set; }
                        public long PassThrIncNatureSTCG30Per { get; set; }
                        public long PassThrIncNatureSTCGAppRate { get; set; }
                        /// <summary>
                        /// Dropped from output when null, the same as UnutilizedCg. The DTAA totals
                        /// after it are plain longs with no attribute.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                        public long TotalAmtTaxUsDTAAStcg { get; set; }
                        /// <summary>
                        /// TotalSTCG is a stored value; no member adds the components above into
                        /// it.
                        /// </summary>
                        public long TotalSTCG { get; set; }

                        /// <summary>
                        /// Holds the short-term slump-sale figures. The long-term
                        /// SlumpSaleInLtcgJSon has these same five fields and adds SlumpBalance and
                        /// DeductionUnderSec54.
                        /// </summary>
                        public class SlumpSaleInStcgJson
                        {
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// Holds only two amounts, split into the STTPaid and STTNotPaid keys; both
                        /// default to 0 when absent.
                        /// </summary>
                        public class NRITransacSec48DtlJson
                        {
                            public long NRItaxSTTPaid { get; set; }
                            public long NRItaxSTTNotPaid { get; set; }
                        }

                        /// <summary>
                        /// All nine of its fields also appear in SaleOnOtherAssetsJson, which adds
                        /// DeemedSTCGDeprAsset and ExemptionOrDednUs54. The two remain separate
                        /// types.
                        /// </summary>
                        public class NRISecur115ADJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long LossSec94of7Or94of8 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }

                        public class SaleOnOtherAssetsJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long LossSec94of7Or94of8 { get; set; }
                            public long DeemedSTCGDeprAsset { get; set; }
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// Each list element pairs a details object with a section code string. The
                        /// details object is omitted when null, so an element can reach JSON with
                        /// only MFSectionCode.
                        /// </summary>
                        public class EquityMFonSTTJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson  EquityMFonSTTDtls { get; set; }
                            public string MFSectionCode { get; set; }
                        }

                        /// <summary>
                        /// Holds a list of per-sale detail records, each written as its own object
                        /// in the JSON array.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Newtonsoft.Json calls a public bool method named ShouldSerialize
                                /// plus the property name before writing that property, and a false
                                /// result leaves the DateofPurchase key out. Null and "" both give
                                /// false, so an unset date is never written. A single space is
                                /// non-empty, so it is written.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateofPurchase))
                                        return false;
                                    else
                                        return true;
                                }
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// Applies the same rule to DateofSale: the key is written only
                                /// when the string has at least one character. Dates stay strings,
                                /// so no format is checked on reading or writing.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (string.IsNullOrEmpty(DateofSale))
                                        return false;
                                    else
                                        return true;
                                }
                                /// <summary>
                                /// The amounts that follow are stored independently. For example,
                                /// this class does not derive TotalDedn or Balance from
                                /// AquisitCost, ImproveCost and ExpOnTrans.
                                /// </summary>
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                public long ImproveCost { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                /// <summary>
                                /// In this short-term record, ExemptionOrDednUs54 has no attribute.
                                /// In the long-term record, a null value for the same field is
                                /// omitted.
                                /// </summary>
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                        }
                    }

                    public partial class LongTermCapGainJson
                    {
                        /// <summary>
                        /// Resolves to LongTermCapGainJson.SaleofLandBuildJson, the variant with
                        /// AquisitCostIndex and CostOfImprovements, and is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                        /// <summary>
                        /// Wraps a section code string and one detail object rather than a list, so
                        /// it carries a single set of figures.
                        /// </summary>
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        /// <summary>
                        /// As on the short-term side, the flag is a free string, and the
                        /// UnutilizedCg object beside it is dropped when null.
                        /// </summary>
                        public string UnutilizedLtcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedLtcg { get; set; }
                        public long AmtDeemedLtcg45iv { get; set; }
                        public long TotalAmtDeemedLtcg { get; set; }
                        public long PassThrIncNatureLTCG { get; set; }
                        public long PassThrIncNatureLTCGUs112A { get; set; }
                        public long PassThrIncNatureLTCG10Per { get; set; }
                        public long PassThrIncNatureLTCG20Per { get; set; }
                        /// <summary>
                        /// Omitted when null. The DTAA totals and TotalLTCG that follow are stored
                        /// longs with no computation behind them here.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                        public long TotalAmtTaxUsDTAALtcg { get; set; }
                        public long TotalLTCG { get; set; }

                        public class SlumpSaleInLtcgJSon
                        {
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long SlumpBalance { get; set; }
                            public long DeductionUnderSec54 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// Has three members only: consideration, a nested DeductSec48 object and
                        /// BalanceCG. Unlike most other blocks, it has no CapgainonAssets field.
                        /// </summary>
                        public class SaleofBondsDebntrJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }

                        public class Proviso112ApplicableJson
                        {
                            public string Proviso112SectionCode { get; set; }
                            public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                            public class Proviso112ApplicabledtlsJson
                            {
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                        }

                        /// <summary>
                        /// Holds a single CapgainonAssets amount. NRISaleOfEquityShareUs112AJson
                        /// below has the same shape but is a separate type.
                        /// </summary>
                        public class SaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }

                        public class NRIProvisoSec48Json
                        {
                            public long BalanceCG { get; set; }
                        }

                        /// <summary>
                        /// Unlike Proviso112ApplicableJson, this holds a list of detail records,
                        /// each with its own SectionCode string, so several sections can appear in
                        /// one object.
                        /// </summary>
                        public class NRIOnSec112and115Json
                        {
                            public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                            public class NRIOnSec112and115DtlsJson
                            {
                                public string SectionCode { get; set; }
                                public long FullValueConsdRecvUnqshr { get; set; }
                                public long FairMrktValueUnqshr { get; set; }
                                public long FullValueConsdSec50CA { get; set; }
                                public long FullValueConsdOthUnqshr { get; set; }
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                        }

                        public class NRISaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// Has the same value fields as SaleOnOtherAssetsJson, except that it lacks
                        /// LossSec94of7Or94of8 and DeemedSTCGDeprAsset.
                        /// </summary>
                        public class SaleofAssetNAJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }

                        public partial class SaleofLandBuildJson
                        {
                            /// <summary>
                            /// Uses the same list-of-details layout as the short-term
                            /// SaleofLandBuildJson, but the element type is the
                            /// SaleofLandBuildDtlsJson nested here.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                            public partial class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Applies the same ShouldSerialize rule: a null or empty
                                /// DateofPurchase keeps the key out of the JSON.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateofPurchase))
                                        return false;
                                    else
                                        return true;
                                }
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// Applies the same rule to DateofSale, so an empty string and null
                                /// are treated alike on output.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (string.IsNullOrEmpty(DateofSale))
                                        return false;
                                    else
                                        return true;
                                }
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                /// <summary>
                                /// AquisitCostIndex and CostOfImprovements exist only in this
                                /// long-term record. ImproveCost stays a single long beside the
                                /// nested CostOfImprovements object, and the two are not reconciled
                                /// here.
                                /// </summary>
                                public long AquisitCostIndex { get; set; }
                                public long ImproveCost { get; set; }
                                public CostOfImprovementsJson CostOfImprovements { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                /// <summary>
                                /// Here a null ExemptionOrDednUs54 is omitted from output, whereas
                                /// the short-term record has no attribute on the same field.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                        }
                    }
                }
            }
        }
    }
    }
