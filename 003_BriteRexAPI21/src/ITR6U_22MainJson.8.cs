/*
 * Defines the nested classes that Newtonsoft.Json writes to and reads from JSON for the section 35
 * deduction blocks and the capital gains schedule, with its short-term and long-term parts. Apart
 * from two pairs of ShouldSerialize methods, the classes have no logic: an object tree built from
 * them is serialized as it stands, and no totals are computed. Nested objects and lists marked
 * NullValueHandling.Ignore are dropped from the output when null. With default serializer
 * settings, every long is written, as 0 if never set. JSON keys come from property names, not
 * class names, so differently named classes can yield identical objects under one key.
 */
using System.Collections.Generic;
using System.Xml.Serialization;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {
            #region DeducUs35Json

            /// <summary>
            /// Holds the three amounts of one section 35 block. All three are plain longs, so each
            /// defaults to 0. Reading a JSON null into one of them makes Newtonsoft raise a
            /// conversion error rather than store 0.
            /// </summary>
            public class DeductUs35JSon
            {
                public long AmtDebPL { get; set; }
                public long AmtUs35Allowable { get; set; }
                public long ExcessAmtOverDebPL { get; set; }
            }
            #endregion
            /// <summary>
            /// This wrapper and the ones that follow, through TotUs35JSon, each hold one DeductUs35
            /// block. Their class names never reach the JSON, so the parent's property names are
            /// what tell them apart in the output.
            /// </summary>
            public class Section35_1_iiJSon
            {
                /// <summary>
                /// Omitted when null, so an unfilled wrapper serializes as {} rather than
                /// {"DeductUs35":null}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            public class Section35_1_iiaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            public class Section35_1_iiiJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            public class Section35_1_ivJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            public class Section35_2AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            public class Section35_2ABJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            public class Section35_CCCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            public class Section35_CCDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Same shape as the per-section wrappers. Nothing here adds up the section blocks, so
            /// the total holds whatever amounts are assigned to it.
            /// </summary>
            public class TotUs35JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            #region ScheduleCGJson
            /// <summary>
            /// Root of the capital gains schedule. Each object-valued part is dropped when null,
            /// while IncChargeableHeadCapGain is a plain long and is still written.
            /// </summary>
            public class ScheduleCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }

                /// <summary>
                /// Stored as given. This class does not add TotalSTCG and TotalLTCG into it, so it
                /// stays 0 unless it is set.
                /// </summary>
                public long IncChargeableHeadCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }

                /// <summary>
                /// One list per deduction section plus a total. NullValueHandling only tests for
                /// null, so a null list is omitted but an empty list is still written as [].
                /// </summary>
                public class DeducClaimInfoJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }

                    /// <summary>
                    /// Stored, not computed. For example, two 54EC rows with AmtDeducted 100 and
                    /// 200 leave this at 0 unless someone sets it to 300.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// One 54D claim row. Dates are free-form strings with no format check, and
                    /// there is no ShouldSerialize here, so a null date is written as null.
                    /// </summary>
                    public  class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }

                        public long CostofNewLandBuilding { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// One 54EC claim row, holding the transfer and investment dates and the
                    /// amounts invested and deducted.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }

                        public long AmtInvested { get; set; }

                        public string DateofInvestment { get; set; }

                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Same field layout as the 54GA row below. They stay separate types because
                    /// each list property on DeducClaimInfoJSon is typed to its own row class.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }

                        public long CostofNewAsset { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }

                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public long AmtDeducted { get; set; }
                    }

                }
            }
            /// <summary>
            /// Short-term part of the schedule: per-source blocks, then deemed, pass-through,
            /// treaty and total amounts. Its SaleofLandBuild property resolves to the
            /// SaleofLandBuildJson nested inside this class, because the enclosing class is
            /// searched first. As a result, short-term rows carry no indexed cost and no list of
            /// improvements.
            /// </summary>
            public class ShortTermCapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }
                /// <summary>
                /// A list, so that each MF section code can carry its own details. Omitted when
                /// null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<EquityMFonSTTJSon> EquityMFonSTT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRITransacSec48DtlJSon NRITransacSec48Dtl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISecur115ADJSon NRISecur115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOnOtherAssetsJSon SaleOnOtherAssets { get; set; }
          
                /// <summary>
                /// A string with no null handling, so with default settings an unset flag is
                /// written as null.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                /// <summary>
                /// AmtDeemedStcg and TotalAmtDeemedStcg are independent stored values, and neither
                /// is derived from the other here.
                /// </summary>
                public long AmtDeemedStcg { get; set; }

                public long TotalAmtDeemedStcg { get; set; }
   
                /// <summary>
                /// The pass-through total and its 15%, 30% and applicable-rate splits are stored
                /// separately. Keeping the splits consistent with PassThrIncNatureSTCG is left to
                /// whoever fills them in.
                /// </summary>
                public long PassThrIncNatureSTCG { get; set; }

                public long PassThrIncNatureSTCG15Per { get; set; }

                public long PassThrIncNatureSTCG30Per { get; set; }

                public long PassThrIncNatureSTCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
              
                public long TotalAmtNotTaxUsDTAAStcg { get; set; }
              
                public long TotalAmtTaxUsDTAAStcg { get; set; }

                /// <summary>
                /// Stored like every other amount, and written as 0 if never set.
                /// </summary>
                public long TotalSTCG { get; set; }

                /// <summary>
                /// A list entry that pairs a section code with its details. The code string is
                /// written even when null, while the detail block is dropped when null.
                /// </summary>
                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }


                    /// <summary>
                    /// Amounts for one equity or MF entry. Its section 48 deductions use the shared
                    /// DeductSec48JSon class rather than one of the numbered Deductsec48 classes.
                    /// </summary>
                    public class EquityMFonSTTDtlsJSon
                    {
                        public long FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }
            
                        public long LossSec94of7Or94of8 { get; set; }

                        public long CapgainonAssets { get; set; }
                    }
                }
                /// <summary>
                /// Short-term land and building sales, held as a list of rows. It is a separate
                /// type from the long-term class of the same simple name nested in
                /// LongTermCapGainJSon.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }

                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Newtonsoft calls ShouldSerialize followed by the property name before
                        /// writing that property, and skips it when the method returns false. So a
                        /// null or "" DateofPurchase is left out of the output, but " " is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true;
                        }

                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Same rule for DateofSale. A row with DateofSale "" and a purchase date
                        /// set is written with only the purchase date.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale)) return false; else return true;
                        }

                        /// <summary>
                        /// Every amount in a row is a plain long and is written even at 0.
                        /// TotalDedn and Balance are stored as given and are not computed from the
                        /// cost fields here.
                        /// </summary>
                        public long FullConsideration { get; set; }

                        public long PropertyValuation { get; set; }

                        public long FullConsideration50C { get; set; }

                        public long AquisitCost { get; set; }

                        public long ImproveCost { get; set; }

                        public long ExpOnTrans { get; set; }

                        public long TotalDedn { get; set; }

                        public long Balance { get; set; }
                        /// <summary>
                        /// Typed to ExemptionOrDednUs54JSon, whereas SaleOnOtherAssetsJSon uses
                        /// Exemptionordednus541 under the same key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }

                /// <summary>
                /// Short-term slump sale amounts: five longs, all written. The long-term
                /// counterpart, Slumpsaleinltcg, adds SlumpBalance and DeductionUnderSec54.
                /// </summary>
                public class SlumpSaleInStcgJSon
                {
                    public long FMV11UAEii { get; set; }
                    public long FMV11UAEiii { get; set; }

                    public long FullConsideration { get; set; }

                    public long NetWorthOfDivision { get; set; }

                    public long CapgainonAssets { get; set; }
                }
            }
            /// <summary>
            /// Four section 48 deduction amounts. Deductsec481 to Deductsec485 declare the same
            /// four fields, and each parent holds its block under the key DeductSec48, so the JSON
            /// they produce is identical.
            /// </summary>
            public class DeductSec48JSon
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Two amounts split by whether STT was paid. Both are written, as 0 if never set.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public long NRItaxSTTPaid { get; set; }
                public long NRItaxSTTNotPaid { get; set; }
            }
            #region NRISecur115ADJSon
            /// <summary>
            /// Shares its amount fields with SaleOnOtherAssetsJSon, except that the latter adds
            /// DeemedSTCGDeprAsset and an exemption block. Its DeductSec48 is typed to
            /// Deductsec481.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }

                public long FairMrktValueUnqshr { get; set; }
    
                public long FullValueConsdSec50CA { get; set; }
     
                public long FullValueConsdOthUnqshr { get; set; }
       
                public long FullConsideration { get; set; }
                /// <summary>
                /// Omitted when null. FullConsideration and BalanceCG are still written, so a block
                /// without deductions keeps its other amounts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }
        
                public long BalanceCG { get; set; }
    
                public long LossSec94of7Or94of8 { get; set; }
     
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Deduction block for NRISecur115ADJSon, with the same four-field shape as
            /// DeductSec48JSon.
            /// </summary>
            public class Deductsec481
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }
            }
            #endregion

            #region SaleOnOtherAssetsJSon
            /// <summary>
            /// Other short-term assets. It reuses the amount layout of NRISecur115ADJSon and adds a
            /// deemed depreciable-asset amount and an exemption block.
            /// </summary>
            public class SaleOnOtherAssetsJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }

                public long FairMrktValueUnqshr { get; set; }

                public long FullValueConsdSec50CA { get; set; }

                public long FullValueConsdOthUnqshr { get; set; }

                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec482 DeductSec48 { get; set; }

                public long BalanceCG { get; set; }

                public long LossSec94of7Or94of8 { get; set; }

                public long DeemedSTCGDeprAsset { get; set; }
                /// <summary>
                /// Typed to Exemptionordednus541, a list of rows with a grand total, not to the
                /// ExemptionOrDednUs54JSon used by land-and-building rows. Both are written under
                /// the key ExemptionOrDednUs54.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptionordednus541 ExemptionOrDednUs54 { get; set; }

                public long CapgainonAssets { get; set; }

            }
            public class Deductsec482
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Exemption rows plus a grand total. The total is stored, so two rows of 40 and 60
            /// leave ExemptionGrandTotal at 0 unless someone sets it to 100.
            /// </summary>
            public class Exemptionordednus541
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                public long ExemptionGrandTotal { get; set; }

                /// <summary>
                /// One exemption row: a section code string, written even when null, and its
                /// amount.
                /// </summary>
                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }

                    public long ExemptionAmount { get; set; }
                }
            }
            #endregion

            /// <summary>
            /// Long-term part of the schedule. Here SaleofLandBuild resolves to the nested
            /// long-term SaleofLandBuildJson, whose rows add an indexed acquisition cost and a list
            /// of improvement costs. Each other source block is dropped when null.
            /// </summary>
            public class LongTermCapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Slumpsaleinltcg SlumpSaleInLtcg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Saleofbondsdebntr SaleofBondsDebntr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112applicable Proviso112Applicable { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Saleofequityshareus112a SaleOfEquityShareUs112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIProvisoSec48JSon NRIProvisoSec48 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOnSec112and115JSon NRIOnSec112and115 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISaleOfEquityShareUs112AJSon NRISaleOfEquityShareUs112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofAssetNAJSon SaleofAssetNA { get; set; }

                /// <summary>
                /// Like the short-term flag, this string is written as null when unset.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                public long AmtDeemedLtcg { get; set; }

                public long TotalAmtDeemedLtcg { get; set; }
     
                /// <summary>
                /// The total and its 112A, 10% and 20% splits are stored separately, and nothing
                /// here reconciles them.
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
                /// Stored, not summed from the source blocks above, and written as 0 if never set.
                /// </summary>
                public long TotalLTCG { get; set; }

                /// <summary>
                /// Long-term land and building sales. The extra indexed and improvement fields in
                /// its rows are what distinguish it from the short-term class of the same name.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Same conditional-serialization rule as the short-term rows: a null or ""
                        /// DateofPurchase is omitted.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true;
                        }

                        public string DateofSale { get; set; }
                        /// <summary>
                        /// A null or "" DateofSale is omitted.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale)) return false; else return true;
                        }

                        public long FullConsideration { get; set; }

                        public long PropertyValuation { get; set; }

                        public long FullConsideration50C { get; set; }

                        public long AquisitCost { get; set; }

                        public long ImproveCost { get; set; }

                        /// <summary>
                        /// This property has no NullValueHandling attribute, so with default
                        /// settings a row without improvements is written as "CostOfImprovements":
                        /// null instead of dropping the key.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }

                        /// <summary>
                        /// Stored beside AquisitCost. No indexation is computed here, so the
                        /// indexed figure has to be assigned directly.
                        /// </summary>
                        public long AquisitCostIndex { get; set; }

                        public long ExpOnTrans { get; set; }

                        public long TotalDedn { get; set; }

                        public long Balance { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        /// <summary>
                        /// Wraps the list of improvement rows, which is omitted when null.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is an int, unlike the long amounts. Nothing here numbers
                                /// the rows, so each row carries whatever sequence value it is
                                /// given, 0 by default.
                                /// </summary>
                                public int slno { get; set; }
                                public long ImproveCost { get; set; }
                                /// <summary>
                                /// Kept as a plain string with no ShouldSerialize method, so a null
                                /// date is written as null.
                                /// </summary>
                                public string ImproveDate { get; set; }

                                public long CostOfImpIndex { get; set; }
                            }
                        }

                    }
                }
            }
            /// <summary>
            /// Holds just a grand total, with no row list, unlike Exemptionordednus541.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public long ExemptionGrandTotal { get; set; }
            }
            /// <summary>
            /// Long-term slump sale. Besides the short-term fields, it carries a balance and a
            /// section 54 deduction, all stored values.
            /// </summary>
            public class Slumpsaleinltcg
            {

                public long FMV11UAEii { get; set; }

                public long FMV11UAEiii { get; set; }

                public long FullConsideration { get; set; }

                public long NetWorthOfDivision { get; set; }

                public long SlumpBalance { get; set; }

                public long DeductionUnderSec54 { get; set; }

                public long CapgainonAssets { get; set; }
            }
            #region Saleofbondsdebntr
            /// <summary>
            /// Consideration, deductions via Deductsec483, and the resulting balance. Unlike the
            /// other source blocks, it has no CapgainonAssets field.
            /// </summary>
            public class Saleofbondsdebntr
            {
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec483 DeductSec48 { get; set; }
        
                public long BalanceCG { get; set; }
            }
            public class Deductsec483
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }
            }
            #endregion
            /// <summary>
            /// Pairs a section code with one detail object, the same pattern as EquityMFonSTTJSon
            /// but as a single object rather than a list item.
            /// </summary>
            public class Proviso112applicable
            {
             public string Proviso112SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112applicabledtls Proviso112Applicabledtls { get; set; }
            }
            #region Proviso112applicabledtls
            /// <summary>
            /// Consideration, deductions via Deductsec484, and the balance. BalanceCG is stored as
            /// given.
            /// </summary>
            public class Proviso112applicabledtls
            {
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec484 DeductSec48 { get; set; }
               
                public long BalanceCG { get; set; }
            }
            /// <summary>
            /// Deduction block for Proviso112applicabledtls, with the shared four-field shape.
            /// </summary>
            public class Deductsec484
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }
            }
            #endregion

            /// <summary>
            /// Carries just the capital gain amount for this block.
            /// </summary>
            public class Saleofequityshareus112a
            {
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Only a balance is carried for this block.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public long BalanceCG { get; set; }
            }
            /// <summary>
            /// Rows tagged with a SectionCode. The list is omitted when null but written as [] when
            /// empty.
            /// </summary>
            public class NRIOnSec112and115JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public  List<Nrionsec112and115dtlsJson> NRIOnSec112and115Dtls { get; set; }

                /// <summary>
                /// Uses the same consideration fields as NRISecur115ADJSon, with deductions typed
                /// to Deductsec485.
                /// </summary>
                public  class Nrionsec112and115dtlsJson
                {
                    public string SectionCode { get; set; }

                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Deductsec485 DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }
                }
            }
            /// <summary>
            /// Deduction block for the rows of NRIOnSec112and115JSon, with the shared four-field
            /// shape.
            /// </summary>
            public class Deductsec485
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }
            }
            public partial class NRISaleOfEquityShareUs112AJSon
            {
                /// <summary>
                /// NRISaleOfEquityShareUs112AJSon is declared partial, so other declarations may
                /// add members. In this declaration it carries only CapgainonAssets.
                /// </summary>
                public long CapgainonAssets { get; set; }
            }

            #endregion
        }
    }
}
