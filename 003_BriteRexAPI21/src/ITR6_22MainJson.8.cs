/*
 * Declares nested data types that Newtonsoft.Json maps to and from JSON for capital gains,
 * deduction claims and current-year losses; they hold values and do no calculation. Serialization
 * starts at ITRJSon's nested classes and walks down through object and list properties, writing
 * each public property under its C# name when default settings are used. Reference-typed
 * properties marked with NullValueHandling.Ignore are left out when null. Long properties have no
 * such marker, so they are written even when zero. Totals are stored exactly as assigned, and
 * nothing here checks that they match the sum of their parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR6_22MainJson


    {

        #region Property

        public partial class ITRJSon
        {
            public partial class ScheduleCGJSon
            {
                public partial class DeducClaimInfoJSon
                {
                    /// <summary>
                    /// A null list leaves the key out of the output, but an empty list is still
                    /// written as []. To keep the key absent, leave the property null rather than
                    /// assigning a new, empty List.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }

                    /// <summary>
                    /// A long can't be null and no default-value handling is set, so this is always
                    /// written, as 0 if never assigned. The class doesn't add up AmtDeducted from
                    /// the lists above, so whoever fills the lists must keep this total in step
                    /// with them.
                    /// </summary>
                    public long TotDeductClaim { get; set; }


                    /// <summary>
                    /// The date fields are plain strings that the serializer writes verbatim, so
                    /// any required date format has to be applied before assignment. A value like
                    /// "01/04/2020" goes out exactly as given.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {

                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }


                    }

                    /// <summary>
                    /// This row type has four properties and no AmtDeposited, unlike the other
                    /// claim rows here, so JSON built from it carries only those four keys.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {

                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }


                    }
                    /// <summary>
                    /// This type and DeducClaimDtlsUs54GAJson below declare identical members, so
                    /// their rows produce identical JSON. Only the list a row is added to decides
                    /// which key it appears under.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {

                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }


                    }
                    /// <summary>
                    /// Kept as a separate type even though its members match
                    /// DeducClaimDtlsUs54GJson. Changing either one alters only the rows of its own
                    /// list.
                    /// </summary>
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
            /// Groups the short-term gain sections. Each optional section object or list is omitted
            /// from the JSON when null, while the flag string and the long totals are always
            /// written. Deserializing fills only the sections present in the input; absent ones
            /// stay null, and absent longs stay 0.
            /// </summary>
            public class ShortTermCapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }

                
                /// <summary>
                /// Each list entry is written in list order. Duplicate entries with the same
                /// MFSectionCode are kept as separate array elements, because nothing here merges
                /// or checks them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<EquityMFonSTTJSon> EquityMFonSTT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public  NRITransacSec48DtlJSon NRITransacSec48Dtl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISecur115ADJSon NRISecur115AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOnOtherAssetsJSon SaleOnOtherAssets { get; set; }

                /// <summary>
                /// Unlike the object properties around it, this string has no null handling. An
                /// unset flag is therefore written as "UnutilizedStcgFlag": null rather than
                /// omitted.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                /// <summary>
                /// This value and the pass-through and DTAA amounts below are independent stored
                /// longs. None of them is derived from the section objects, so setting a section's
                /// CapgainonAssets leaves these unchanged.
                /// </summary>
                public long AmtDeemedStcg { get; set; }

                public long TotalAmtDeemedStcg { get; set; }

                public long PassThrIncNatureSTCG { get; set; }

                public long PassThrIncNatureSTCG15Per { get; set; }

                public long PassThrIncNatureSTCG30Per { get; set; }

                public long PassThrIncNatureSTCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }

                public long TotalAmtNotTaxUsDTAAStcg { get; set; }

                public long TotalAmtTaxUsDTAAStcg { get; set; }

                /// <summary>
                /// This total is not computed from the sections above. If sections hold 120000 and
                /// 30000 but TotalSTCG is never set, the JSON still shows 0.
                /// </summary>
                public long TotalSTCG { get; set; }

                /// <summary>
                /// One entry pairs a section code string with an optional detail object. If
                /// EquityMFonSTTDtls is null, the entry serializes with MFSectionCode alone.
                /// </summary>
                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }

                    public class EquityMFonSTTDtlsJSon
                    {
                        /// <summary>
                        /// BalanceCG and CapgainonAssets are stored, not derived. For example,
                        /// FullConsideration 500000 with DeductSec48.TotalDedn 300000 yields
                        /// BalanceCG 200000 only if the caller assigns it.
                        /// </summary>
                        public long FullConsideration { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }

                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                }
                /// <summary>
                /// The same simple name is declared again inside LongTermCapGainJSon with extra
                /// members. Inside each outer class, the name resolves to that class's own nested
                /// type, so both write the key SaleofLandBuild with different shapes.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }


                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name, ShouldSerialize followed
                        /// by the property name, and omits DateofPurchase when it returns false.
                        /// Both null and "" are dropped, while " " is still written. Renaming the
                        /// property without renaming this method ends the check silently.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase)==true)
                                return false;
                            else
                                return true;
                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Applies the same rule to DateofSale: a null or empty sale date is left
                        /// out of the output instead of being written as null or "".
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale)==true)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The valuation and cost longs are all written, even when 0. TotalDedn and
                        /// Balance are stored values and are not worked out from AquisitCost,
                        /// ImproveCost and ExpOnTrans.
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
                        /// When null, the exemption block is omitted, so a row without exemptions
                        /// carries no ExemptionOrDednUs54 key at all.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }

                }
                /// <summary>
                /// The long-term counterpart, Slumpsaleinltcg, adds SlumpBalance and
                /// DeductionUnderSec54; this short-term shape lacks both. Every field here is a
                /// long and is always written.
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
            /// Declares the same four longs as Deductsec481 through Deductsec486. Each is a
            /// distinct type, so a change to one alters only the JSON of the property typed with
            /// it.
            /// </summary>
            public class DeductSec48JSon
            {

                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Both amounts are always written. An instance left at defaults serializes as two zero
            /// fields rather than being dropped; only a null reference to it is dropped.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public long NRItaxSTTPaid { get; set; }

                public long NRItaxSTTNotPaid { get; set; }


            }
            /// <summary>
            /// The four consideration figures and FullConsideration are separate inputs. The class
            /// doesn't choose among them or sum them, so FullConsideration holds whatever the
            /// caller assigns.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Shares the same members as DeductSec48JSon and is used only through
            /// NRISecur115ADJSon.DeductSec48 in this code.
            /// </summary>
            public class Deductsec481
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Uses Exemptionordednus541 for its ExemptionOrDednUs54 key, while the land, building
            /// and other-asset rows use ExemptionOrDednUs54JSon. The same JSON key can therefore
            /// carry different shapes depending on the parent object.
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
            /// Holds coded exemption rows plus a grand total. The total isn't summed from the rows:
            /// rows of 100000 and 50000 still write ExemptionGrandTotal as 0 unless it is set.
            /// </summary>
            public class Exemptionordednus541
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }

                /// <summary>
                /// The section code string is written as given, and a null code appears as null
                /// because this property has no ignore marker.
                /// </summary>
                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// Groups the long-term gain sections in the same way as the short-term class: optional
            /// objects are omitted when null, and the flag string and longs are always written.
            /// Deserialization leaves any missing section null.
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
                /// Has no null handling, so an unassigned flag is emitted as null.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                public long AmtDeemedLtcg { get; set; }

                public long TotalAmtDeemedLtcg { get; set; }

                public long PassThrIncNatureLTCG { get; set; }

                public long PassThrIncNatureLTCGUs112A { get; set; }

                public long PassThrIncNatureLTCG10Per { get; set; }

                public long PassThrIncNatureLTCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }

                public long TotalAmtNotTaxUsDTAALtcg { get; set; }

                public long TotalAmtTaxUsDTAALtcg { get; set; }

                /// <summary>
                /// Like TotalSTCG, this is a plain stored value and not a sum of the section gains
                /// above.
                /// </summary>
                public long TotalLTCG { get; set; }

                /// <summary>
                /// Shadows the short-term type of the same name for the SaleofLandBuild property
                /// declared in this class. This version adds CostOfImprovements and
                /// AquisitCostIndex to each row.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }



                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Follows the same rule as the short-term row: a null or empty purchase
                        /// date is left out of the output.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase) == true)
                                return false;
                            else
                                return true;
                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Only null and "" suppress the key; any other string, including
                        /// whitespace, is written unchanged.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale) == true)
                                return false;
                            else
                                return true;
                        }
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }

                        /// <summary>
                        /// This property carries no NullValueHandling attribute, unlike its
                        /// neighbours, so an unset value is written as "CostOfImprovements": null.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }


                        /// <summary>
                        /// AquisitCostIndex is stored independently of AquisitCost. Nothing here
                        /// computes one from the other.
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

                        public class CostOfImprovementsJson
                        {
                            /// <summary>
                            /// When null, the detail list is left out of the output. An empty list
                            /// produces an empty array.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is an int, unlike the long amounts, so serial numbers are
                                /// limited to the int range. Nothing here checks that they are
                                /// unique or in sequence.
                                /// </summary>
                                public int slno { get; set; }
                                public long ImproveCost { get; set; }
                                public string ImproveDate { get; set; }
                                /// <summary>
                                /// CostOfImpIndex is stored as given and not derived from
                                /// ImproveCost or ImproveDate.
                                /// </summary>
                                public long CostOfImpIndex { get; set; }
                            }
                        }

                    }

                }
            }
            /// <summary>
            /// Contains only a grand total, with no detail rows, so its JSON is a single number
            /// field.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public long ExemptionGrandTotal { get; set; }
            }
            /// <summary>
            /// Adds SlumpBalance and DeductionUnderSec54 to the short-term slump shape.
            /// CapgainonAssets is not derived from them.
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
            /// <summary>
            /// When DeductSec48 is null it is omitted, leaving FullConsideration and BalanceCG,
            /// which are always written.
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
            /// <summary>
            /// Pairs a section code with an optional detail object. A null Proviso112Applicabledtls
            /// leaves only the code, and a null code is written as null.
            /// </summary>
            public class Proviso112applicable
            {
                public string Proviso112SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112applicabledtls Proviso112Applicabledtls { get; set; }
            }
            public class Proviso112applicabledtls
            {
                public long FullConsideration { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec484 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
            }
            public class Deductsec484
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// This single-field class, like NRIProvisoSec48JSon and
            /// NRISaleOfEquityShareUs112AJSon, serializes as an object with one number even when
            /// the value is 0.
            /// </summary>
            public class Saleofequityshareus112a
            {
                public long CapgainonAssets { get; set; }
            }

            public class NRIProvisoSec48JSon
            {
                public long BalanceCG { get; set; }
            }
            /// <summary>
            /// Wraps a list of per-section rows. If the list is null, the wrapper serializes as an
            /// empty object {}.
            /// </summary>
            public class NRIOnSec112and115JSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Nrionsec112and115dtlsJson> NRIOnSec112and115Dtls { get; set; }

                /// <summary>
                /// Rows with the same SectionCode are kept as separate entries; nothing here merges
                /// them.
                /// </summary>
                public class Nrionsec112and115dtlsJson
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
            public class Deductsec485
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }
            }
            public class NRISaleOfEquityShareUs112AJSon
            {
                public long CapgainonAssets { get; set; }

            }
            /// <summary>
            /// Mirrors NRISecur115ADJSon's consideration fields and adds an exemption block, which
            /// is omitted when null.
            /// </summary>
            public class SaleofAssetNAJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }

                public long FairMrktValueUnqshr { get; set; }

                public long FullValueConsdSec50CA { get; set; }

                public long FullValueConsdOthUnqshr { get; set; }

                public long FullConsideration { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec486 DeductSec48 { get; set; }

                public long BalanceCG { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                public long CapgainonAssets { get; set; }
            }
            public class Deductsec486
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Has the same members as the nested DeducClaimDtlsUs54DJson, but as a separate type;
            /// edits to one don't reach the other.
            /// </summary>
            public class Deducclaimdtlsus54d
            {
                public string DateofAcquisition { get; set; }

                public long CostofNewLandBuilding { get; set; }

                public string DateofPurchase { get; set; }

                public long AmtDeposited { get; set; }

                public long AmtDeducted { get; set; }
            }
            /// <summary>
            /// Matches DeducClaimDtlsUs54ECJson field for field.
            /// </summary>
            public class Deducclaimdtlsus54ec
            {
                public string DateofTransfer { get; set; }
                public long AmtInvested { get; set; }
                public string DateofInvestment { get; set; }
                public long AmtDeducted { get; set; }
            }
            /// <summary>
            /// Declares the same five fields as Deducclaimdtlsus54ga and the nested Us54G row
            /// types.
            /// </summary>
            public class Deducclaimdtlsus54g
            {
                public string DateofTransfer { get; set; }
                public long CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }

                public long AmtDeducted { get; set; }
            }
            public class Deducclaimdtlsus54ga
            {

                public string DateofTransfer { get; set; }

                public long CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }

                public long AmtDeposited { get; set; }


                public long AmtDeducted { get; set; }

            }
            /// <summary>
            /// Every one of the ten properties is ignored when null, so an instance with nothing
            /// set serializes as {}. Deserializing fills only the keys present in the input.
            /// </summary>
            public class CurrYrLossesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inlosssetoff InLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcg15per InStcg15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcg30per InStcg30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcgapprate InStcgAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Instcgdtaarate InStcgDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg10per InLtcg10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg20per InLtcg20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcgdtaarate InLtcgDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Totlosssetoff TotLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Lossremainsetoff LossRemainSetOff { get; set; }
            }
            public partial class Inlosssetoff
            {
                /// <summary>
                /// Written even when zero, so an Inlosssetoff instance always produces this key.
                /// </summary>
                public long StclSetoff15Per { get; set; }
            }
        }

        #endregion




    }
}
