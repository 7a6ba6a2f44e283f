/*
 * Plain data classes, nested inside ITR5UMainJson.ITRJson.ITR5Json, that Newtonsoft.Json maps to
 * and from the JSON of several schedules: depreciation blocks, depreciation summaries, DeductUs35
 * entries and capital gains. No type here has logic; every member is an auto-property, so totals
 * and their parts are stored exactly as given and nothing checks that they agree. The serializer
 * walks from a schedule object through its nested wrapper objects down to leaf amounts held as
 * long. Only the properties marked NullValueHandling.Ignore are left out of the output when null;
 * every other property follows the serializer settings in use.
 */
namespace BriteRex.API21
{
    using System.Collections.Generic;
    using Newtonsoft.Json;
    using Newtonsoft.Json.Converters;

    using Newtonsoft.Json.Schema;
    using Newtonsoft.Json.Schema.Generation;
    public partial class ITR5UMainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {

                /// <summary>
                /// Each asset category except Land nests one property per rate. All those rate
                /// wrappers hold the shared DepreciationDetailDOAJson, so a change to that type
                /// changes the JSON of every rate block at once.
                /// </summary>
                public class ScheduleDOAJson
                {
                    /// <summary>
                    /// Land has no rate wrapper, so its JSON path is Land.DepreciationDetail
                    /// directly. Its detail type carries only the two WDV fields, not the full
                    /// DepreciationDetailDOAJson set.
                    /// </summary>
                    public LandJSon Land { get; set; }

                    public BuildingJSon Building { get; set; }

                    public FurniturefittingsJSon FurnitureFittings { get; set; }

                    public IntangibleassetsJSon IntangibleAssets { get; set; }

                    public ShipsJSon Ships { get; set; }

                    public class LandJSon
                    {
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                        /// <summary>
                        /// This is a separate type from DepreciationDetailDOAJson, so adding a
                        /// field to the shared detail type does not add it here.
                        /// </summary>
                        public class DepreciationDetailForLandJSon
                        {
                            /// <summary>
                            /// Because this is a long, a key missing from the input leaves it at 0
                            /// after deserialization. An absent value and an explicit zero
                            /// therefore cannot be told apart. This holds for every long in this
                            /// file.
                            /// </summary>
                            public long WDVFirstDay { get; set; }

                            public long WDVLastDay { get; set; }
                        }
                    }

                    public class BuildingJSon
                    {
                        /// <summary>
                        /// No property here sets its own NullValueHandling. A null rate wrapper is
                        /// therefore written as null or omitted according to the serializer
                        /// settings.
                        /// </summary>
                        public Rate5JSon Rate5 { get; set; }

                        public Rate10JSon Rate10 { get; set; }

                        public Rate40JSon Rate40 { get; set; }

                        public class Rate5JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                        /// <summary>
                        /// Each rate wrapper is its own nested type. BuildingJSon.Rate10JSon and
                        /// FurniturefittingsJSon.Rate10JSon have the same shape but are distinct
                        /// types and cannot be assigned to each other.
                        /// </summary>
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                        public class Rate40JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }

                        /// <summary>
                        /// This Rate10JSon resolves to the one nested in FurniturefittingsJSon, not
                        /// the Building one.
                        /// </summary>
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    public class IntangibleassetsJSon
                    {
                        public Rate25JSon Rate25 { get; set; }

                        public class Rate25JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    public class ShipsJSon
                    {
                        public Rate20JSon Rate20 { get; set; }

                        public class Rate20JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }

                    /// <summary>
                    /// This is the shared leaf for every rate wrapper above, with sixteen plain
                    /// long amounts and none derived in code. TotalDepreciation,
                    /// NetAggregateDepreciation and WDVLastDay hold whatever was set or read. They
                    /// are not recomputed from the additions or realization fields.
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

                        /// <summary>
                        /// Under the default contract resolver the JSON key is the property name
                        /// verbatim, underscore included. Renaming the property changes the key on
                        /// the wire.
                        /// </summary>
                        public long DepDisAllowUs38_2 { get; set; }

                        public long NetAggregateDepreciation { get; set; }

                        public long ProportionateAggDepreciation { get; set; }

                        public long ExpdrOnTrforSaleAsset { get; set; }

                        public long CapGainUs50 { get; set; }

                        public long WDVLastDay { get; set; }
                    }
                }

                /// <summary>
                /// Holds a single SummaryFromDeprSch object. ScheduleDCGJson has the same layout
                /// with its own type names, so instances cannot be shared between the two.
                /// </summary>
                public class ScheduleDEPJson
                {
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }

                /// <summary>
                /// Plant-machinery and building summaries are objects with per-block totals, while
                /// furniture, intangible assets and ships are single long values. TotalDepreciation
                /// is stored as given, not summed from them.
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
                /// Nothing here ties TotPlntMach to the four block totals; setting a block total
                /// does not update it.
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
                /// TotBuildng is likewise independent of the three block totals held beside it.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }

                    public long DeprBlockTot10Percent { get; set; }

                    public long DeprBlockTot40Percent { get; set; }

                    public long TotBuildng { get; set; }
                }

                /// <summary>
                /// Mirrors ScheduleDEPJson key for key, except that the wrapper and the two nested
                /// summary properties carry a CG suffix. The JSON therefore differs only in those
                /// keys.
                /// </summary>
                public class ScheduleDCGJson
                {
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }

                /// <summary>
                /// FurnitureSummary, IntangibleAssetSummary and ShipsSummary are plain longs here
                /// too. TotalDepreciation is stored, not derived.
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
                /// Same fields as PlantmachinerysummaryJSon but a separate type, so one cannot be
                /// assigned to the other.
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
                /// Same fields as BuildingsummaryJSon; TotBuildng is again not derived from the
                /// block totals.
                /// </summary>
                public class BuildingsummarycgJSon
                {
                    public long DeprBlockTot5Percent { get; set; }

                    public long DeprBlockTot10Percent { get; set; }

                    public long DeprBlockTot40Percent { get; set; }

                    public long TotBuildng { get; set; }
                }

                /// <summary>
                /// Every section property, TotUs35 included, holds a wrapper whose only member is
                /// DeductUs35 of the shared Deductus35JSon. Each entry is therefore written as
                /// SectionName.DeductUs35 with three amounts inside.
                /// </summary>
                public class ScheduleESRJson
                {
                    public DeductionUs35JSon DeductionUs35 { get; set; }

                    public class DeductionUs35JSon
                    {
                        /// <summary>
                        /// The JSON key is the property name, Section35_1_i with lower-case i, even
                        /// though the type is spelled Section35_1_IJSon. Renaming the type leaves
                        /// the key alone; renaming the property changes it.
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
                        /// TotUs35 is stored like the section entries; nothing here adds the
                        /// sections into it.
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

                        public class Totus35JSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                    }
                }

                /// <summary>
                /// All three amounts are independent. With AmtDebPL 100 and AmtUs35Allowable 150,
                /// ExcessAmtOverDebPL still holds whatever was set, 0 on a fresh instance. Being
                /// long, any of them may also be negative.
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
                    /// ShortTermCapGain and LongTermCapGain carry no NullValueHandling, so a null
                    /// value for either follows the serializer settings.
                    /// </summary>
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }

                    public LongTermCapGainJson LongTermCapGain { get; set; }

                    /// <summary>
                    /// Stored as given, not computed from TotalSTCG or TotalLTCG.
                    /// </summary>
                    public long IncChargeableHeadCapGain { get; set; }

                    /// <summary>
                    /// When DeducClaimInfo is null, no key is written for it. A JSON null on input
                    /// is skipped, leaving the property unchanged, which is null on a new instance.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }

                    public CurrYrLossesJson CurrYrLosses { get; set; }

                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                    public class ShortTermCapGainJSon
                    {
                        /// <summary>
                        /// Inside ShortTermCapGainJSon this name binds to the nested
                        /// SaleofLandBuildJson below, not the one in LongTermCapGainJson. The two
                        /// share a name but differ in fields.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }

                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                        /// <summary>
                        /// An absent key leaves this list null, while an empty JSON array yields an
                        /// empty list, so readers should allow for both. Each element carries its
                        /// own MFSectionCode.
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                        public NRISecur115ADJson NRISecur115AD { get; set; }

                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                        /// <summary>
                        /// Held as free text. Nothing here limits its values or ties it to whether
                        /// UnutilizedCg is set.
                        /// </summary>
                        public string UnutilizedStcgFlag { get; set; }

                        /// <summary>
                        /// Omitted from the output when null, as with DeducClaimInfo.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }

                        /// <summary>
                        /// AmtDeemedStcg and TotalAmtDeemedStcg are separate stored values; the
                        /// total is not summed here.
                        /// </summary>
                        public long AmtDeemedStcg { get; set; }

                        public long TotalAmtDeemedStcg { get; set; }

                        /// <summary>
                        /// The 15Per, 30Per and AppRate amounts are separate properties; nothing
                        /// adds them into PassThrIncNatureSTCG.
                        /// </summary>
                        public long PassThrIncNatureSTCG { get; set; }

                        public long PassThrIncNatureSTCG15Per { get; set; }

                        public long PassThrIncNatureSTCG30Per { get; set; }

                        public long PassThrIncNatureSTCGAppRate { get; set; }

                        /// <summary>
                        /// Omitted when null, so an output without NRICgDTAA means this property
                        /// was null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }

                        /// <summary>
                        /// The not-taxable and taxable amounts are kept apart. Neither is derived
                        /// from NRICgDTAA.
                        /// </summary>
                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }

                        public long TotalAmtTaxUsDTAAStcg { get; set; }

                        /// <summary>
                        /// TotalSTCG is stored as given and is not the sum of the blocks above.
                        /// </summary>
                        public long TotalSTCG { get; set; }

                        /// <summary>
                        /// CapgainonAssets is not computed from the other two fields.
                        /// FullConsideration 500 and NetWorthOfDivision 300 do not set it to 200
                        /// here.
                        /// </summary>
                        public class SlumpSaleInStcgJson
                        {
                            public long FullConsideration { get; set; }

                            public long NetWorthOfDivision { get; set; }

                            public long CapgainonAssets { get; set; }
                        }

                        public class NRITransacSec48DtlJson
                        {
                            public long NRItaxSTTPaid { get; set; }

                            public long NRItaxSTTNotPaid { get; set; }
                        }

                        /// <summary>
                        /// Shares its first eight fields with SaleOnOtherAssetsJson but is a
                        /// separate type. SaleOnOtherAssetsJson adds DeemedSTCGDeprAsset and
                        /// ExemptionOrDednUs54.
                        /// </summary>
                        public class NRISecur115ADJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }

                            public long FairMrktValueUnqshr { get; set; }

                            public long FullValueConsdSec50CA { get; set; }

                            public long FullValueConsdOthUnqshr { get; set; }

                            /// <summary>
                            /// FullConsideration is stored independently of the four consideration
                            /// fields above it.
                            /// </summary>
                            public long FullConsideration { get; set; }

                            public DeductSec48Json DeductSec48 { get; set; }

                            /// <summary>
                            /// BalanceCG and CapgainonAssets are stored values; neither is derived
                            /// from FullConsideration and DeductSec48.
                            /// </summary>
                            public long BalanceCG { get; set; }

                            public long LossSec94of7Or94of8 { get; set; }

                            public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// Same leading fields as NRISecur115ADJson, plus two more before
                        /// CapgainonAssets.
                        /// </summary>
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

                        public class EquityMFonSTTJson
                        {
                            /// <summary>
                            /// A null EquityMFonSTTDtls drops the key from that list element.
                            /// MFSectionCode has no such attribute.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                            public string MFSectionCode { get; set; }
                        }


                        /// <summary>
                        /// Wraps a list so that several sales appear as JSON array elements; null
                        /// and empty behave as for EquityMFonSTT.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                            /// <summary>
                            /// TotalDedn, Balance and CapgainonAssets are stored beside the
                            /// consideration and cost fields, not computed from them. Each entry
                            /// carries its own TrnsfImmblPrprty object.
                            /// </summary>
                            public class SaleofLandBuildDtlsJson
                            {
                                public long FullConsideration { get; set; }

                                public long PropertyValuation { get; set; }

                                public long FullConsideration50C { get; set; }

                                public long AquisitCost { get; set; }

                                public long ImproveCost { get; set; }

                                public long ExpOnTrans { get; set; }

                                public long TotalDedn { get; set; }

                                public long Balance { get; set; }

                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                                public long CapgainonAssets { get; set; }

                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                        }
                    }

                    public partial class LongTermCapGainJson
                    {
                        /// <summary>
                        /// Inside LongTermCapGainJson this name binds to the SaleofLandBuildJson
                        /// nested below. Its entries add AquisitCostIndex but lack
                        /// ExemptionOrDednUs54, CapgainonAssets and TrnsfImmblPrprty, so copying
                        /// data between the short- and long-term forms gains or loses those fields.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }

                        /// <summary>
                        /// Unlike the short-term slump type, this one adds SlumpBalance and
                        /// DeductionUnderSec54.
                        /// </summary>
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }

                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                        /// <summary>
                        /// Holds one section code and one detail object, not a list, so only a
                        /// single entry can be carried.
                        /// </summary>
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }

                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                        public SaleofAssetNAJson SaleofAssetNA { get; set; }

                        /// <summary>
                        /// Free text like UnutilizedStcgFlag, not checked against UnutilizedCg.
                        /// </summary>
                        public string UnutilizedLtcgFlag { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }

                        public long AmtDeemedLtcg { get; set; }

                        public long TotalAmtDeemedLtcg { get; set; }

                        /// <summary>
                        /// The Us112A, 10Per and 20Per amounts are separate properties; none is
                        /// summed into PassThrIncNatureLTCG here.
                        /// </summary>
                        public long PassThrIncNatureLTCG { get; set; }

                        public long PassThrIncNatureLTCGUs112A { get; set; }

                        public long PassThrIncNatureLTCG10Per { get; set; }

                        public long PassThrIncNatureLTCG20Per { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }

                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }

                        public long TotalAmtTaxUsDTAALtcg { get; set; }

                        /// <summary>
                        /// TotalLTCG is stored as given, like TotalSTCG.
                        /// </summary>
                        public long TotalLTCG { get; set; }

                        public class SlumpSaleInLtcgJSon
                        {
                            public long FullConsideration { get; set; }

                            public long NetWorthOfDivision { get; set; }

                            public long SlumpBalance { get; set; }

                            public long DeductionUnderSec54 { get; set; }

                            public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// BalanceCG is not computed from FullConsideration and DeductSec48.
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
                        /// Carries only CapgainonAssets; any per-sale detail lies outside this
                        /// type.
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
                        /// Each list entry carries its own SectionCode, so entries for different
                        /// sections can sit in one array.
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
                        /// Same consideration fields as SaleOnOtherAssetsJson without the loss and
                        /// deemed fields. BalanceCG and CapgainonAssets are again stored, not
                        /// derived.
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
                            /// Null when the key is absent, empty for an empty array.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                            public partial class SaleofLandBuildDtlsJson
                            {
                                public long FullConsideration { get; set; }

                                public long PropertyValuation { get; set; }

                                public long FullConsideration50C { get; set; }

                                public long AquisitCost { get; set; }

                                public long ImproveCost { get; set; }

                                /// <summary>
                                /// Stored separately from AquisitCost; no indexing is applied to
                                /// the cost in this class.
                                /// </summary>
                                public long AquisitCostIndex { get; set; }

                                public long ExpOnTrans { get; set; }

                                public long TotalDedn { get; set; }

                                /// <summary>
                                /// Balance is stored as given, not FullConsideration minus
                                /// TotalDedn.
                                /// </summary>
                                public long Balance { get; set; }
                            }
                        }
                    }
                }
            }
        }
    }

}
