/*
 * Defines nested data classes that Newtonsoft.Json maps to and from the capital-gains part of a
 * tax-return JSON document, with one class per JSON object and one property per key. The nesting
 * mirrors the JSON: LongTermCapGain23Json holds sale sections, those hold detail lists, and
 * DeducClaimInfoJson and CurrYrLossesJson hold deduction claims and loss set-off rows. No member
 * computes or validates anything: amounts are long values and dates are strings passed through as
 * written. What reaches the output is controlled by NullValueHandling.Ignore attributes on some
 * reference-typed members and by ShouldSerialize methods that drop null or empty strings.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;


namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
           
            public partial class ScheduleCGFor23JSon
            {
                
                public partial class ShortTermCapGainFor23JSon
                {
                   


                    public partial class SaleofLandBuildJson
                    {
                        

                        public partial class SaleofLandBuildStcgTypeJson
                        {
                            /// <summary>
                            /// With default serializer settings each key is the property name as
                            /// spelled, since no JsonProperty sets a name, so renaming a property
                            /// changes the key written and read. This row type sits inside the
                            /// short-term SaleofLandBuildJson, which is a different type from the
                            /// SaleofLandBuildJson nested in LongTermCapGain23Json even though the
                            /// names match.
                            /// </summary>
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn and Balance are plain stored values; nothing here
                            /// recomputes them from AquisitCost, ImproveCost or ExpOnTrans, so
                            /// changing a cost leaves them stale unless the caller updates them
                            /// too.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            /// <summary>
                            /// No NullValueHandling attribute here, so under default settings a
                            /// null value is written as an explicit JSON null, unlike the
                            /// same-named property in SaleofLandBuildDtlsJson, which is left out
                            /// when null.
                            /// </summary>
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        }

                    }
                }


                /// <summary>
                /// Because a SaleofLandBuildJson class is also declared inside this class, the
                /// SaleofLandBuild property binds to that inner long-term type, not to the
                /// short-term one nested in ShortTermCapGainFor23JSon.
                /// </summary>
                public class LongTermCapGain23Json
                {
                    
                    /// <summary>
                    /// Ignore leaves a null SaleofLandBuild out of the output instead of writing
                    /// null, and on reading a JSON null for this key is skipped, so the property
                    /// stays null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    /// <summary>
                    /// SlumpSaleInLtcg and the other section properties without an attribute appear
                    /// as a JSON null key when unset, rather than being dropped.
                    /// </summary>
                    public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as an empty
                    /// array, since Ignore tests only for null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    /// <summary>
                    /// A plain string with no ShouldSerialize check, so null is written as null and
                    /// an empty string is written as is; UnutilizedCg below is dropped only when
                    /// null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// The long amounts are value types and are never null, so an unset one is
                    /// written as 0 under default settings and cannot be told apart from an
                    /// explicit zero.
                    /// </summary>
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
                    /// TotalLTCG has no getter logic, so it equals the sum of the sections above
                    /// only if whoever fills the object makes it so.
                    /// </summary>
                    public long TotalLTCG { get; set; }


                    /// <summary>
                    /// The nested types are public, so outside code names them through the full
                    /// chain of enclosing classes, and moving one to another class changes that
                    /// path.
                    /// </summary>
                    public class SlumpSaleInLtcgJSon
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        /// <summary>
                        /// SlumpBalance is stored as given and is not derived from
                        /// FullConsideration and NetWorthOfDivision.
                        /// </summary>
                        public long SlumpBalance { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// Same key set as Proviso112ApplicabledtlsJson, but the two are separate
                    /// types, so a change to one shape does not carry over to the other.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// Each list entry pairs a free-text section code with one details object;
                    /// nothing validates the code or stops two entries from sharing one.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }

                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                        /// <summary>
                        /// Nested inside its entry type, so its full name runs through
                        /// Proviso112ApplicableJson, and the details are written as an object under
                        /// the Proviso112Applicabledtls key.
                        /// </summary>
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same three keys as NRISaleOfEquityShareUs112AJson, declared as a separate
                    /// type.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// BalanceCG is stored alongside LTCGWithoutBenefit and DeductionUs54F and is
                    /// not computed from them.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }

                    }
                    /// <summary>
                    /// A wrapper holding only a list, so it becomes an object with a single array
                    /// key; if the list is null that key is omitted and the object is written as an
                    /// empty object.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                       
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }


                        /// <summary>
                        /// Unlike Proviso112ApplicableJson, which nests its details under a code,
                        /// each item here carries its own SectionCode inline next to its amounts.
                        /// </summary>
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
                            public long DeductionUs54F { get; set; }
                            /// <summary>
                            /// CapgainonAssets is stored, not the result of BalanceCG minus
                            /// DeductionUs54F.
                            /// </summary>
                            public long CapgainonAssets { get; set; }
                        }

                    }

                    public class NRISaleOfEquityShareUs112AJson
                    {                      
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// Two parallel groups of sale, deduction and balance; each balance is a stored
                    /// value with no link to its sale and deduction fields.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {                      
                        public long SaleonSpecAsset { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long BalonSpeciAsset { get; set; }
                        public long SaleOtherSpecAsset { get; set; }
                        public long DednOtherSpecAssetus115 { get; set; }
                        public long BalOtherthanSpecAsset { get; set; }

                    }

                    /// <summary>
                    /// Shares its first keys with NRIOnSec112and115DtlsJson but has no SectionCode
                    /// and holds an ExemptionOrDednUs54 object where that type has a DeductionUs54F
                    /// amount.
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

                    /// <summary>
                    /// The long-term land and building section holds a list of per-property detail
                    /// rows, while the short-term class of the same name holds a single row type.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        

                        /// <summary>
                        /// A null detail list is omitted, leaving this section as an empty object
                        /// in the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Dates are strings, so no format is parsed or checked on reading and
                            /// the text is written back unchanged.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            /// <summary>
                            /// Raw and indexed acquisition costs are stored side by side; nothing
                            /// links AquisitCostIndex to AquisitCost or to any index table.
                            /// </summary>
                            public long AquisitCostIndex { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            /// <summary>
                            /// CostOfImprovements has no Ignore attribute, so it is written as null
                            /// when unset, while its inner list is omitted when null.
                            /// </summary>
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long Balance { get; set; }                            
                            /// <summary>
                            /// Here a null exemption object is omitted, unlike the short-term row
                            /// and SlumpSaleInLtcgJSon, where the same property is written as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; } 
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }


                            /// <summary>
                            /// Per-improvement rows kept apart from the single ImproveCost total on
                            /// the enclosing row; the two are not reconciled here.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// slno is an int written as a JSON number; nothing checks that
                                    /// serial numbers are unique or in sequence.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    /// <summary>
                                    /// CostOfImpIndex is stored with the raw ImproveCost of the
                                    /// same row and is not computed from it or from ImproveDate.
                                    /// </summary>
                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }

                }

                /// <summary>
                /// Holds one optional list per deduction kind plus a total; each list is omitted
                /// when null, and TotDeductClaim is stored with no link to the AmtDeducted of the
                /// items.
                /// </summary>
                public class DeducClaimInfoJson
                {                    

                    /// <summary>
                    /// DeducClaimDtlsUs54 and DeducClaimDtlsUs54F both use DeducClaimDtls54n54FJson
                    /// items, so entries in either list have the same keys; DeducClaimDtlsUs54FJson
                    /// declares an identical key set.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    /// <summary>
                    /// DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA share the DeducClaimDtls54GJson
                    /// item type, whose keys match those of DeducClaimDtlsUs54GAJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    /// <summary>
                    /// The 115F items use a type whose four keys match DeducClaimDtls54ECn115FJson,
                    /// the item type of the 54EC list.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    public long TotDeductClaim { get; set; }
                    public string DeductPAN { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus the
                    /// property name before writing that property; returning false drops the
                    /// DeductPAN key entirely. It plays no part in reading, where a missing key
                    /// leaves DeductPAN null.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        // IsNullOrEmpty does not treat whitespace as empty, so a PAN made of a
                        // single space is still written.
                        if (String.IsNullOrEmpty(DeductPAN)) return false;
                        else return true;
                    }



                    /// <summary>
                    /// DepositDate, AccountNo and IFSC each have their own ShouldSerialize check
                    /// and are left out independently when null or empty, while the dates without
                    /// such a method and the long amounts are always written.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft matches this method to DepositDate by name, so renaming
                        /// either one without the other quietly turns the check off.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }
                        /// <summary>
                        /// AmtDeducted is written even when zero, since it is a long with no
                        /// ShouldSerialize method.
                        /// </summary>
                        public long AmtDeducted { get; set; }

                    }

                    /// <summary>
                    /// Same structure and omission rules as DeducClaimDtls54n54FJson, with
                    /// CostofNewAgriLand in place of CostofNewResHouse.
                    /// </summary>
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }
                        public long AmtDeducted { get; set; }

                    }
                    /// <summary>
                    /// Same bank-field omission rules as the other deposit-bearing items, but keyed
                    /// DateofAcquisition instead of DateofTransfer and CostofNewLandBuilding for
                    /// the cost.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }
                        public long AmtDeducted { get; set; }

                    }
                    /// <summary>
                    /// No bank fields and no ShouldSerialize methods, so all four keys are written
                    /// on every item, with null for an unset date under default settings.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Key for key the same as DeducClaimDtls54n54FJson, including the three
                    /// ShouldSerialize checks.
                    /// </summary>
                    public class DeducClaimDtlsUs54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }
                        public long AmtDeducted { get; set; }

                    }
                    /// <summary>
                    /// Shared by the 54G and 54GA lists; the three ShouldSerialize methods apply to
                    /// items in both.
                    /// </summary>
                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }
                        public long AmtDeducted { get; set; }

                    }
                    /// <summary>
                    /// Declares the same keys and checks as DeducClaimDtls54GJson.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC)) return true;
                            else return false;
                        }
                        public long AmtDeducted { get; set; }

                    }
                    /// <summary>
                    /// Same four keys as DeducClaimDtls54ECn115FJson, with all of them always
                    /// written.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }

                    }

                }
                public partial class CurrYrLossesJson
                {
                    /// <summary>
                    /// None of these row properties carries Ignore, so an unset row is written as
                    /// null rather than omitted.
                    /// </summary>
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg15PerJson InStcg15Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }



                    /// <summary>
                    /// The only input row that lists all seven loss columns: four short-term and
                    /// three long-term.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    /// <summary>
                    /// Each row after InLossSetOff lists the loss columns of the other categories
                    /// but never its own: this row has no StclSetoff15Per, and the short-term rows
                    /// have no Ltcl columns at all.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// CurrYrCapGain is stored, not computed from CurrYearIncome and the
                        /// set-off columns of the row.
                        /// </summary>
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// Follows the same pattern, omitting its own StclSetoff30Per column.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// The short-term DTAA row omits StclSetoffDTAARate and lists the other three
                    /// short-term columns.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// Long-term rows carry all four short-term columns plus the long-term columns
                    /// other than their own, so this row lacks LtclSetOff10Per.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// Omits LtclSetOff20Per and keeps LtclSetOff10Per and LtclSetOffDTAARate.
                    /// </summary>
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// Omits LtclSetOffDTAARate and keeps the 10 and 20 long-term columns.
                    /// </summary>
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Same seven keys as InLossSetOffJson, declared separately; the totals are
                    /// stored and not summed from the rows above.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    public partial class LossRemainSetOffJson
                    {
                        /// <summary>
                        /// Declared partial, unlike its sibling row classes, so other partial
                        /// declarations can add members; this part holds the two short-term
                        /// columns.
                        /// </summary>
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                    }
                }



               

            }

        }
    }
}
