/*
 * Declares nested data classes that Newtonsoft.Json maps to and from a JSON document. Each public
 * property becomes a key with the same name: Int64 properties carry whole-number amounts, strings
 * carry dates, codes and flags as text, and class-typed properties become nested objects. ITRJSon
 * holds summary blocks that come in parallel plain and CG-suffixed shapes. It also holds a
 * ScheduleESRJSon tree in which ten wrapper classes each hold one shared Deductus35JSon, and a
 * ScheduleCGFor23JSon tree split into short-term and long-term parts. There is no logic: totals
 * are stored as given, and some properties carry JsonProperty attributes that drop them from
 * output when null.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Xml.Serialization;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {

		#region Json Code Starts

		public partial class ITRJSon
        {
            
            public partial class SummaryfromdeprschJSon
            {
                /// <summary>
                /// BuildingSummary is the only nested object in this class. The other four
                /// properties are Int64, so they are written as numbers and read back as 0 when
                /// their key is absent. An unset BuildingSummary stays null and, having no
                /// NullValueHandling attribute, is written according to the serializer's own null
                /// setting.
                /// </summary>
                public BuildingsummaryJSon BuildingSummary { get; set; }

                public Int64 FurnitureSummary { get; set; }

                public Int64 IntangibleAssetSummary { get; set; }

                public Int64 ShipsSummary { get; set; }

                public Int64 TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Has the same five Int64 keys as PlantmachinerysummarycgJSon. The two are separate
            /// types, so moving values between them means copying property by property.
            /// </summary>
            public class PlantmachinerysummaryJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }

                public Int64 DeprBlockTot30Percent { get; set; }

                public Int64 DeprBlockTot40Percent { get; set; }

                public Int64 DeprBlockTot45Percent { get; set; }

                /// <summary>
                /// TotPlntMach is stored as supplied. Nothing here sums the four block totals into
                /// it, so whoever fills the object must keep it consistent with them.
                /// </summary>
                public Int64 TotPlntMach { get; set; }
            }

            /// <summary>
            /// Matches BuildingsummarycgJSon key for key, but the two are distinct types and cannot
            /// be assigned to each other.
            /// </summary>
            public class BuildingsummaryJSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }

                public Int64 DeprBlockTot10Percent { get; set; }

                public Int64 DeprBlockTot40Percent { get; set; }

                /// <summary>
                /// TotBuildng is a stored value, not computed from the three block totals above it.
                /// </summary>
                public Int64 TotBuildng { get; set; }
            }

            /// <summary>
            /// Wraps a single summary, so the JSON nests as {"SummaryFromDeprSchCG": {...}}. An
            /// unset inner object leaves the wrapper holding a null child.
            /// </summary>
            public class ScheduleDCGJson
            {
                public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }

            /// <summary>
            /// Mirrors SummaryfromdeprschJSon, but it holds PlantMachinerySummaryCG alongside the
            /// building object and uses the CG-suffixed nested types.
            /// </summary>
            public class SummaryfromdeprschcgJSon
            {
                public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

                public BuildingsummarycgJSon BuildingSummaryCG { get; set; }

                public Int64 FurnitureSummary { get; set; }

                public Int64 IntangibleAssetSummary { get; set; }

                public Int64 ShipsSummary { get; set; }

                /// <summary>
                /// TotalDepreciation is supplied by the caller. This class does not add up the
                /// summaries or the three Int64 amounts above it.
                /// </summary>
                public Int64 TotalDepreciation { get; set; }
            }

            public class PlantmachinerysummarycgJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }

                public Int64 DeprBlockTot30Percent { get; set; }

                public Int64 DeprBlockTot40Percent { get; set; }

                public Int64 DeprBlockTot45Percent { get; set; }

                public Int64 TotPlntMach { get; set; }
            }

            public class BuildingsummarycgJSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }

                public Int64 DeprBlockTot10Percent { get; set; }

                public Int64 DeprBlockTot40Percent { get; set; }

                public Int64 TotBuildng { get; set; }
            }

            /// <summary>
            /// Every section sits under DeductUs35, so amounts end up three levels down. For
            /// example, the path DeductUs35 → Section35_1_i → DeductUs35 → AmtDebPL leads to a
            /// number.
            /// </summary>
            public class ScheduleESRJSon
            {
                public DeductionUs35JSon DeductionUs35 { get; set; }

                /// <summary>
                /// Each of the ten properties has its own wrapper class. Every wrapper holds one
                /// Deductus35JSon under the key DeductUs35, so all sections and the total share one
                /// amount shape.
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
                    /// TotUs35 uses the same wrapper shape as the sections. Its amounts are set
                    /// directly, not summed from the sections in this code.
                    /// </summary>
                    public Totus35JSon TotUs35 { get; set; }

                    /// <summary>
                    /// The wrapper classes have identical bodies. Adding a field to Deductus35JSon
                    /// therefore changes every section and the total at once, while changing one
                    /// wrapper affects only that key.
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

                    public class Totus35JSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                }
            }

            /// <summary>
            /// Declared at ITRJSon level rather than inside DeductionUs35JSon. The nested wrappers
            /// resolve it through their enclosing scopes.
            /// </summary>
            public class Deductus35JSon
            {
                public Int64 AmtDebPL { get; set; }

                public Int64 AmtUs35Allowable { get; set; }

                /// <summary>
                /// The three amounts are independent Int64 values. The class does not enforce any
                /// arithmetic relation between them.
                /// </summary>
                public Int64 ExcessAmtOverDebPL { get; set; }
            }

            public partial class ScheduleCGFor23JSon
            {
                /// <summary>
                /// Short-term and long-term data live in separate nested classes. Each one reaches
                /// the deduction, NRI and land-sale blocks through its own properties.
                /// </summary>
                public ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }

                public LongTermCapGain23Json LongTermCapGain23 { get; set; }

                /// <summary>
                /// TotScheduleCGFor23 is stored, not derived here from TotalSTCG and TotalLTCG.
                /// Changing either part does not update it.
                /// </summary>
                public Int64 TotScheduleCGFor23 { get; set; }

                /// <summary>
                /// With NullValueHandling.Ignore, an unset DeducClaimInfo is left out of the
                /// written JSON instead of appearing as null. CurrYrLosses and AccruOrRecOfCG below
                /// lack this attribute and follow the serializer's null setting.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }

                public CurrYrLossesJson CurrYrLosses { get; set; }

                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                #region ShortTerm

                /// <summary>
                /// Unqualified type names inside this class resolve to its own nested types first.
                /// So SaleofLandBuildJson here means the short-term version declared below, not the
                /// long-term class of the same name.
                /// </summary>
                public class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// Omitted from output when null, so a document with no land or building sale
                    /// can simply leave this unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                    /// <summary>
                    /// A list rather than a single object, with one entry per MFSectionCode. An
                    /// empty list is written as [], while a null one follows the serializer's null
                    /// setting, because this property has no Ignore attribute.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                    public NRISecur115ADJson NRISecur115AD { get; set; }

                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                    /// <summary>
                    /// The flag is free text. Its type restricts no values, and nothing here ties
                    /// it to whether UnutilizedCg is filled.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    /// <summary>
                    /// Dropped from output when null, like the other optional blocks marked with
                    /// Ignore.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    /// <summary>
                    /// AmtDeemedStcg and TotalAmtDeemedStcg are separate stored numbers. No code
                    /// here derives one from the other.
                    /// </summary>
                    public Int64 AmtDeemedStcg { get; set; }

                    public Int64 TotalAmtDeemedStcg { get; set; }

                    public Int64 PassThrIncNatureSTCG { get; set; }

                    public Int64 PassThrIncNatureSTCG15Per { get; set; }

                    public Int64 PassThrIncNatureSTCG30Per { get; set; }

                    public Int64 PassThrIncNatureSTCGAppRate { get; set; }

                    /// <summary>
                    /// NRICgDTAA is omitted when null. The two DTAA totals below are plain Int64
                    /// values and are written even when the block is absent.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }

                    public Int64 TotalAmtNotTaxUsDTAAStcg { get; set; }

                    public Int64 TotalAmtTaxUsDTAAStcg { get; set; }
                    
                    /// <summary>
                    /// TotalSTCG is stored as supplied. It is not summed from the blocks above.
                    /// </summary>
                    public Int64 TotalSTCG { get; set; }

                    /// <summary>
                    /// Shares its first four keys with SlumpSaleInLtcgJSon but lacks SlumpBalance
                    /// and ExemptionOrDednUs54, so the two are not interchangeable.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public Int64 FMV11UAEii { get; set; }

                        public Int64 FMV11UAEiii { get; set; }

                        public Int64 FullConsideration { get; set; }

                        public Int64 NetWorthOfDivision { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Short-term land and building rows. Unlike the long-term rows, they carry no
                    /// AquisitCostIndex and no CostOfImprovements.
                    /// </summary>
                    public class SaleofLandBuildJson
					{
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Dates are strings, so the type checks no format, and whatever text
                            /// is set is written unchanged.
                            /// </summary>
                            public string DateofPurchase { get; set; }

                            public string DateofSale { get; set; }

                            public Int64 FullConsideration { get; set; }

                            public Int64 PropertyValuation { get; set; }

                            public Int64 FullConsideration50C { get; set; }

                            public Int64 AquisitCost { get; set; }

                            public Int64 ImproveCost { get; set; }

                            public Int64 ExpOnTrans { get; set; }

                            public Int64 TotalDedn { get; set; }

                            /// <summary>
                            /// Balance, TotalDedn and CapgainonAssets are independent stored
                            /// values. No arithmetic in this class links them to the cost and
                            /// consideration fields.
                            /// </summary>
                            public Int64 Balance { get; set; }

                            /// <summary>
                            /// Unlike ExemptionOrDednUs54 in the long-term row, this property has
                            /// no Ignore attribute, so an unset value is handled by the
                            /// serializer's null setting.
                            /// </summary>
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                            public Int64 CapgainonAssets { get; set; }

                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    public class NRITransacSec48DtlJson
                    {
                        public Int64 NRItaxSTTPaid { get; set; }

                        public Int64 NRItaxSTTNotPaid { get; set; }
                    }

                    /// <summary>
                    /// Shares its first eight properties, in the same order, with
                    /// SaleOnOtherAssetsJson. SaleOnOtherAssetsJson adds DeemedStcgOnAssets and
                    /// ExemptionOrDednUs54 on top.
                    /// </summary>
                    public class NRISecur115ADJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }

                        public Int64 FairMrktValueUnqshr { get; set; }

                        public Int64 FullValueConsdSec50CA { get; set; }

                        public Int64 FullValueConsdOthUnqshr { get; set; }

                        public Int64 FullConsideration { get; set; }

                        /// <summary>
                        /// DeductSec48 uses the DeductSec48Json type, which several long-term
                        /// classes also use, so changing that type affects all of them.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }

                        public Int64 LossSec94of7Or94of8 { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }

                    public class SaleOnOtherAssetsJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }

                        public Int64 FairMrktValueUnqshr { get; set; }

                        public Int64 FullValueConsdSec50CA { get; set; }

                        public Int64 FullValueConsdOthUnqshr { get; set; }

                        public Int64 FullConsideration { get; set; }

                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }

                        public Int64 LossSec94of7Or94of8 { get; set; }

                        /// <summary>
                        /// DeemedStcgOnAssets exists only in this short-term class.
                        /// SaleofAssetNAJson in the long-term part has no counterpart.
                        /// </summary>
                        public Int64 DeemedStcgOnAssets { get; set; }

                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Each list entry pairs MFSectionCode with its details. Because
                    /// EquityMFonSTTDtls is ignored when null, an entry can be written with
                    /// MFSectionCode alone.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                        public string MFSectionCode { get; set; }
                    }

                }
                #endregion ShortTerm

                #region LongTerm

                /// <summary>
                /// Inside this class, SaleofLandBuildJson resolves to the long-term nested type in
                /// the supporting region. Outside code must qualify it, e.g.
                /// LongTermCapGain23Json.SaleofLandBuildJson, to tell it apart from the short-term
                /// class.
                /// </summary>
                public class LongTermCapGain23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }

                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                    /// <summary>
                    /// A list of entries, each keyed by Proviso112SectionCode and holding one
                    /// details object.
                    /// </summary>
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }

                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }

                    public SaleofAssetNAJson SaleofAssetNA { get; set; }

                    /// <summary>
                    /// Mirrors UnutilizedStcgFlag in the short-term class. It is free text, with no
                    /// link enforced to UnutilizedCg.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    /// <summary>
                    /// The deemed and pass-through amounts are stored independently. Nothing here
                    /// derives TotalAmtDeemedLtcg from AmtDeemedLtcg.
                    /// </summary>
                    public Int64 AmtDeemedLtcg { get; set; }

                    public Int64 TotalAmtDeemedLtcg { get; set; }

                    public Int64 PassThrIncNatureLTCG { get; set; }

                    public Int64 PassThrIncNatureLTCGUs112A { get; set; }

                    public Int64 PassThrIncNatureLTCG10Per { get; set; }

                    public Int64 PassThrIncNatureLTCG20Per { get; set; }

                    /// <summary>
                    /// Omitted when null. The two DTAA totals after it are still written as
                    /// numbers.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }

                    public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }

                    public Int64 TotalAmtTaxUsDTAALtcg { get; set; }

                    /// <summary>
                    /// TotalLTCG is stored as supplied, not summed from the blocks above.
                    /// </summary>
                    public Int64 TotalLTCG { get; set; }

                    #region  supporting classes    
                    public class SlumpSaleInLtcgJSon
                    {
                        public Int64 FMV11UAEii { get; set; }

                        public Int64 FMV11UAEiii { get; set; }

                        public Int64 FullConsideration { get; set; }

                        public Int64 NetWorthOfDivision { get; set; }

                        /// <summary>
                        /// SlumpBalance appears only in this long-term slump sale class, between
                        /// NetWorthOfDivision and the exemption block.
                        /// </summary>
                        public Int64 SlumpBalance { get; set; }
                        
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        
                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Has exactly the same property list as Proviso112ApplicabledtlsJson, yet the
                    /// two are distinct types that cannot be assigned to each other.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public Int64 FullConsideration { get; set; }

                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }

                        public Int64 DeductionUs54F { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Each entry's section code sits beside a single nested details object rather
                    /// than a list.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }

                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                        public class Proviso112ApplicabledtlsJson
                        {
                            public Int64 FullConsideration { get; set; }

                            public DeductSec48Json DeductSec48 { get; set; }

                            public Int64 BalanceCG { get; set; }

                            public Int64 DeductionUs54F { get; set; }

                            public Int64 CapgainonAssets { get; set; }
                        }

                    }

                    /// <summary>
                    /// Has the same three Int64 properties as NRISaleOfEquityShareUs112AJson, but
                    /// as separate types.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public Int64 BalanceCG { get; set; }

                        public Int64 DeductionUs54F { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Newtonsoft writes properties in declaration order by default, so BalanceCG
                    /// comes last here. In the other long-term classes it comes before
                    /// DeductionUs54F.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public Int64 LTCGWithoutBenefit { get; set; }

                        public Int64 DeductionUs54F { get; set; }

                        public Int64 BalanceCG { get; set; }
                    }

                    /// <summary>
                    /// Holds a list of per-SectionCode rows. Each row repeats the consideration,
                    /// deduction and balance fields for its code.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }

                            public Int64 FullValueConsdRecvUnqshr { get; set; }

                            public Int64 FairMrktValueUnqshr { get; set; }

                            public Int64 FullValueConsdSec50CA { get; set; }

                            public Int64 FullValueConsdOthUnqshr { get; set; }

                            public Int64 FullConsideration { get; set; }

                            public DeductSec48Json DeductSec48 { get; set; }

                            public Int64 BalanceCG { get; set; }

                            public Int64 DeductionUs54F { get; set; }

                            public Int64 CapgainonAssets { get; set; }
                        }

                    }

                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public Int64 BalanceCG { get; set; }

                        public Int64 DeductionUs54F { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Six amounts in two groups of three. Each balance is stored rather than
                    /// computed from the sale and deduction beside it.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public Int64 SaleonSpecAsset { get; set; }

                        public Int64 DednSpecAssetus115 { get; set; }

                        public Int64 BalonSpeciAsset { get; set; }

                        public Int64 SaleOtherSpecAsset { get; set; }

                        public Int64 DednOtherSpecAssetus115 { get; set; }

                        public Int64 BalOtherthanSpecAsset { get; set; }
                    }

                    /// <summary>
                    /// Shares its consideration and DeductSec48 fields with SaleOnOtherAssetsJson
                    /// but lacks LossSec94of7Or94of8 and DeemedStcgOnAssets.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }

                        public Int64 FairMrktValueUnqshr { get; set; }

                        public Int64 FullValueConsdSec50CA { get; set; }

                        public Int64 FullValueConsdOthUnqshr { get; set; }

                        public Int64 FullConsideration { get; set; }

                        public DeductSec48Json DeductSec48 { get; set; }

                        public Int64 BalanceCG { get; set; }

                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public Int64 CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Long-term land and building rows. These extend the short-term row with
                    /// AquisitCostIndex and an itemised CostOfImprovements block.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }

                            public string DateofSale { get; set; }

                            public Int64 FullConsideration { get; set; }

                            public Int64 PropertyValuation { get; set; }

                            public Int64 FullConsideration50C { get; set; }

                            public Int64 AquisitCost { get; set; }

                            public Int64 ImproveCost { get; set; }

                            /// <summary>
                            /// AquisitCostIndex exists only in the long-term row, so code that
                            /// copies short-term rows into long-term ones must fill it separately.
                            /// </summary>
                            public Int64 AquisitCostIndex { get; set; }

                            public Int64 ExpOnTrans { get; set; }

                            public Int64 TotalDedn { get; set; }

                            /// <summary>
                            /// CostOfImprovements holds itemised rows alongside the single
                            /// ImproveCost amount. Nothing here keeps ImproveCost equal to the sum
                            /// of those rows.
                            /// </summary>
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
							public Int64 Balance { get; set; }

                            /// <summary>
                            /// Omitted when null in long-term rows, unlike the short-term row's
                            /// field of the same name.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                            public Int64 CapgainonAssets { get; set; }

                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            /// <summary>
                            /// Its only property is ignored when null, so a CostOfImprovementsJson
                            /// with no list set serializes as {}.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// slno is the only int-typed property in the file, with all
                                    /// amounts using Int64. Numbering is left to the code that
                                    /// fills the rows, and nothing enforces uniqueness or order.
                                    /// </summary>
                                    public int slno { get; set; }

                                    public Int64 ImproveCost { get; set; }

                                    /// <summary>
                                    /// ImproveDate is free text, like the other dates here, so no
                                    /// format is checked.
                                    /// </summary>
                                    public string ImproveDate { get; set; }

                                    /// <summary>
                                    /// CostOfImpIndex is stored per row. It is not computed from
                                    /// ImproveCost or ImproveDate in this class.
                                    /// </summary>
                                    public Int64 CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }

                    #endregion
                }

                #endregion LongTerm

                #region DeducClaimInfo

                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// Every list in DeducClaimInfoJson is dropped when null. An instance with none
                    /// set therefore serializes as {}, and a list set to empty is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }

                    /// <summary>
                    /// DeducClaimDtlsUs54GA follows the same rule as the six lists above: omitted
                    /// when null, written in full otherwise.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                }

                #endregion DeducClaimInfo
            }
        }
        #endregion
    }
}
