/*
 * Declares nested, data-only classes that Newtonsoft.Json writes to and reads from a deeply nested
 * JSON document. Apart from two ShouldSerialize checks, none of them holds any logic. Callers
 * build objects by setting properties, and the nesting of classes mirrors the nesting of keys, so
 * small wrappers such as Rate5JSon exist only to add one more object level. Amounts are long, so
 * each one is a whole number; with default serializer settings an unset amount is written as 0. A
 * null reference property is written as null unless it carries NullValueHandling.Ignore, in which
 * case its key is dropped. Several enclosing classes are partial, so the members declared here
 * merge with any other declarations of the same type.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleDOAJson
                {
                    /// <summary>
                    /// Produces the path Ships → Rate20 → DepreciationDetail. With default settings
                    /// a null Ships is written as "Ships": null rather than being left out, because
                    /// it has no NullValueHandling attribute.
                    /// </summary>
                    public ShipsJSon Ships { get; set; }
                    /// <summary>
                    /// Land uses its own two-field detail type instead of
                    /// DepreciationDetailDOAJson, so its DepreciationDetail object carries only
                    /// WDVFirstDay and WDVLastDay.
                    /// </summary>
                    public class LandJSon
                    {
                        /// <summary>
                        /// This detail type is nested in LandJSon, so code outside LandJSon must
                        /// name it LandJSon.DepreciationDetailForLandJSon.
                        /// </summary>
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                        public class DepreciationDetailForLandJSon
                        {
                            /// <summary>
                            /// The two values are stored as given; nothing here relates WDVLastDay
                            /// to WDVFirstDay.
                            /// </summary>
                            public long WDVFirstDay { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                    /// <summary>
                    /// Each rate property wraps one DepreciationDetailDOAJson, which gives the
                    /// output shape {"Rate5":{"DepreciationDetail":{...}}}. A null rate wrapper is
                    /// written as null, not omitted.
                    /// </summary>
                    public class BuildingJSon
                    {
                        public Rate5JSon Rate5 { get; set; }
                        public Rate10JSon Rate10 { get; set; }
                        public Rate40JSon Rate40 { get; set; }

                        /// <summary>
                        /// The three wrappers have the same shape but are distinct types, so a
                        /// Rate5JSon instance cannot be assigned to the Rate10 property.
                        /// </summary>
                        public class Rate5JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate40JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// FurniturefittingsJSon.Rate10JSon is a different type from
                    /// BuildingJSon.Rate10JSon even though the simple names match. Code outside
                    /// these classes has to qualify the name to pick the right one.
                    /// </summary>
                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same wrapper pattern, with a single Rate25 level above the shared detail
                    /// type.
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
                    /// Same wrapper pattern, with a single Rate20 level. It is the type of the
                    /// Ships property above.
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
                    /// Shared by every rate wrapper in this schedule. All of its fields are plain
                    /// longs with no arithmetic, so totals such as TotalDepreciation,
                    /// NetAggregateDepreciation and WDVLastDay hold exactly what the caller set, or
                    /// 0 if never set.
                    /// </summary>
                    public class DepreciationDetailDOAJson
                    {
                        public long WDVFirstDay { get; set; }
                        /// <summary>
                        /// AdditionsGrThan180Days and AdditionsLessThan180Days are independent
                        /// fields; no code checks them against each other or against any total.
                        /// </summary>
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
                /// Has a single summary property. A null summary is serialized as
                /// "SummaryFromDeprSch": null.
                /// </summary>
                public class ScheduleDEPJson
                {
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }
                /// <summary>
                /// Plant and building figures are objects with a breakdown per rate, while
                /// furniture, intangible assets and ships are single longs.
                /// </summary>
                public class SummaryfromdeprschJSon
                {
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    /// <summary>
                    /// Stored as given. It is not computed from the summaries above it.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                }
                /// <summary>
                /// None of the per-rate totals feeds TotPlntMach automatically. For example, with
                /// DeprBlockTot15Percent = 100 and DeprBlockTot30Percent = 50, TotPlntMach stays 0
                /// unless the caller sets it to 150.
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
                /// Same pattern for buildings: three per-rate figures plus a TotBuildng total,
                /// which the caller must keep in step.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }
                /// <summary>
                /// Mirrors ScheduleDEPJson through separate CG-suffixed types. The output keys
                /// become SummaryFromDeprSchCG, PlantMachinerySummaryCG and BuildingSummaryCG,
                /// while the inner amount keys are the same.
                /// </summary>
                public class ScheduleDCGJson
                {
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }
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
                /// Identical in fields to PlantmachinerysummaryJSon but a separate type, so a field
                /// added to one does not appear in the other.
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
                /// Field-for-field copy of BuildingsummaryJSon, kept as its own type for the CG
                /// summary.
                /// </summary>
                public class BuildingsummarycgJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }

                /// <summary>
                /// The key DeductUs35 appears at two levels. For example, DeductUs35 →
                /// Section35_1_ii → DeductUs35 → AmtDebPL reaches one amount.
                /// </summary>
                public class ScheduleESRJson
                {
                    public DeductionUs35JSon DeductionUs35 { get; set; }

                    /// <summary>
                    /// Holds nine section wrappers and one total wrapper, and each of them has a
                    /// single Deductus35JSon under the key DeductUs35.
                    /// </summary>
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
                        /// <summary>
                        /// TotUs35 has the same shape as each section. It is not summed from the
                        /// sections here, so its amounts are whatever the caller assigns.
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
                /// Declared at the ITR5Json level, so every section wrapper and the total share
                /// this one type. AmtDebPL, AmtUs35Allowable and ExcessAmtOverDebPL are stored
                /// independently, and no relation among them is enforced.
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
                    /// Groups the short-term and long-term detail objects with the overall amounts.
                    /// A null ShortTermCapGain or LongTermCapGain is written as null.
                    /// </summary>
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }

                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    /// <summary>
                    /// SumOfCGIncm and IncChargeableHeadCapGain are stored as given, not derived
                    /// from the short-term and long-term totals.
                    /// </summary>
                    public long SumOfCGIncm { get; set; }
                    public long IncmFromVDATrnsf { get; set; }
                    public long IncChargeableHeadCapGain { get; set; }
                    /// <summary>
                    /// DeducClaimInfo is left out of the output when null. In contrast,
                    /// CurrYrLosses and AccruOrRecOfCG below have no attribute and are written as
                    /// null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }

                    public CurrYrLossesJson CurrYrLosses { get; set; }

                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                    public class ShortTermCapGainJSon
                    {
                        /// <summary>
                        /// Left out when null. Its type resolves to the SaleofLandBuildJson nested
                        /// inside ShortTermCapGainJSon.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                        /// <summary>
                        /// With default settings a null list is written as null and an empty list
                        /// as []. Each entry pairs an optional detail object with a section code
                        /// string.
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                        public NRISecur115ADJson NRISecur115AD { get; set; }
                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                        /// <summary>
                        /// The capital gain here is stored in CapgainonAssets as given; nothing
                        /// computes it from FullConsideration and NetWorthOfDivision.
                        /// </summary>
                        public class SlumpSaleInStcgJson
                        {
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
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
                        /// Shares its first fields with SaleOnOtherAssetsJson, but the two are
                        /// separate types. SaleOnOtherAssetsJson adds DeemedSTCGDeprAsset and
                        /// ExemptionOrDednUs54.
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
                        public class EquityMFonSTTJson
                        {
                            /// <summary>
                            /// Dropped when null, so a list entry can serialize to just its
                            /// MFSectionCode.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                            /// <summary>
                            /// Written exactly as set; nothing here checks the code's value.
                            /// </summary>
                            public string MFSectionCode { get; set; }

                        }

                        /// <summary>
                        /// A null flag string is written as null, whereas UnutilizedCg just below
                        /// is left out when null.
                        /// </summary>
                        public string UnutilizedStcgFlag { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedStcg { get; set; }
                        public long AmtDeemedStcg45iv { get; set; }
                        /// <summary>
                        /// Not computed from AmtDeemedStcg and AmtDeemedStcg45iv; the caller sets
                        /// all three.
                        /// </summary>
                        public long TotalAmtDeemedStcg { get; set; }
                        /// <summary>
                        /// The 15Per, 30Per and AppRate fields are separate values, and none of
                        /// them is summed into PassThrIncNatureSTCG here.
                        /// </summary>
                        public long PassThrIncNatureSTCG { get; set; }
                        public long PassThrIncNatureSTCG15Per { get; set; }
                        public long PassThrIncNatureSTCG30Per { get; set; }
                        public long PassThrIncNatureSTCGAppRate { get; set; }
                        /// <summary>
                        /// Left out of the output when null.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                        public long TotalAmtTaxUsDTAAStcg { get; set; }
                        /// <summary>
                        /// Stored as given. Nothing in this class adds up the sections above it.
                        /// </summary>
                        public long TotalSTCG { get; set; }

                        /// <summary>
                        /// Wraps a list of per-sale entries. A null list is written as null.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public class SaleofLandBuildDtlsJson
                            {
                                /// <summary>
                                /// Newtonsoft.Json calls ShouldSerializeDateofPurchase before
                                /// writing DateofPurchase and skips the key when the method returns
                                /// false. For example, null or "" drops the key, while any other
                                /// string, including " ", is written. Reading JSON is unaffected.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase() { if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true; }
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Same check for DateofSale. Both dates stay plain strings, so
                                /// their format is never parsed or checked here.
                                /// </summary>
                                public bool ShouldSerializeDateofSale() { if (string.IsNullOrEmpty(DateofSale)) return false; else return true; }
                                public string DateofSale { get; set; }
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                public long ImproveCost { get; set; }
                                public long ExpOnTrans { get; set; }
                                /// <summary>
                                /// TotalDedn and Balance are stored values; they are not derived
                                /// from AquisitCost, ImproveCost or ExpOnTrans.
                                /// </summary>
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                /// <summary>
                                /// Has no NullValueHandling attribute, so a null value is written
                                /// as "TrnsfImmblPrprty": null.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            }
                        }
                    }

                    public partial class LongTermCapGainJson
                    {
                        /// <summary>
                        /// Left out when null. Inside LongTermCapGainJson this name resolves to the
                        /// long-term class's own nested SaleofLandBuildJson, not the short-term
                        /// one.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        /// <summary>
                        /// Compared with SlumpSaleInStcgJson, this type adds SlumpBalance and
                        /// DeductionUnderSec54.
                        /// </summary>
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                        /// <summary>
                        /// Carries a section code string next to a detail object. Either one may be
                        /// null, and a null is written as null.
                        /// </summary>
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }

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
                        /// BalanceCG is stored as given rather than worked out from
                        /// FullConsideration and DeductSec48.
                        /// </summary>
                        public class SaleofBondsDebntrJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                        public class Proviso112ApplicableJson
                        {
                            /// <summary>
                            /// Written as set, with no check on its value.
                            /// </summary>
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
                        /// Single-amount wrapper that produces {"CapgainonAssets": n}.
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
                        /// Each list entry has its own SectionCode, so one list can hold rows for
                        /// different sections.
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
                        /// <summary>
                        /// Same single-amount shape as SaleOfEquityShareUs112AJson, but a distinct
                        /// type.
                        /// </summary>
                        public class NRISaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Same leading fields as NRISecur115ADJson plus ExemptionOrDednUs54. All
                        /// amounts are stored, not computed.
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
                            /// Because this class is partial, this list merges with any other
                            /// members declared for LongTermCapGainJson.SaleofLandBuildJson.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        }

                        /// <summary>
                        /// A null flag is written as null, while UnutilizedCg just below is left
                        /// out when null.
                        /// </summary>
                        public string UnutilizedLtcgFlag { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedLtcg { get; set; }
                        public long AmtDeemedLtcg45iv { get; set; }
                        /// <summary>
                        /// The caller sets this alongside AmtDeemedLtcg and AmtDeemedLtcg45iv;
                        /// nothing adds them up.
                        /// </summary>
                        public long TotalAmtDeemedLtcg { get; set; }
                        /// <summary>
                        /// The Us112A, 10Per and 20Per pass-through fields are stored separately
                        /// from this one and are not summed into it.
                        /// </summary>
                        public long PassThrIncNatureLTCG { get; set; }
                        public long PassThrIncNatureLTCGUs112A { get; set; }
                        public long PassThrIncNatureLTCG10Per { get; set; }
                        public long PassThrIncNatureLTCG20Per { get; set; }
                        /// <summary>
                        /// Left out of the output when null.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                        public long TotalAmtTaxUsDTAALtcg { get; set; }
                        /// <summary>
                        /// Stored as given. It is not totalled from the long-term entries above.
                        /// </summary>
                        public long TotalLTCG { get; set; }

                    }
                }
            }
        }
    }
}
