/*
 * Defines a tree of plain data classes that Newtonsoft.Json turns into and reads from JSON, with
 * each class becoming one JSON object and each property a key of the same name. No method here
 * computes or checks a value. The only logic is output control: JsonProperty with
 * NullValueHandling.Ignore drops a nested object or list key when its value is null, and
 * ShouldSerialize methods drop a string key when it is null or empty. ScheduleCGJSon is the root
 * of the capital-gains group and holds ShortTermCapGainJSon and LongTermCapGainJSon, which hold
 * one detail class per kind of sale, while the Section35 wrappers form a separate small group
 * around DeductUs35JSon. A caller fills the properties and then serializes, so every total is
 * stored exactly as assigned and is never derived from its detail rows.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        
        public partial class ITRJSon
        {
            /// <summary>
            /// Three whole-number amounts that each Section35 wrapper below and TotUs35JSon reuse
            /// as their single DeductUs35 member. These Int64 properties carry no attribute and
            /// nothing here sets DefaultValueHandling, so an unset amount is written as 0 rather
            /// than left out.
            /// </summary>
            public class DeductUs35JSon
            {
                public Int64 AmtDebPL { get; set; }

                public Int64 AmtUs35Allowable { get; set; }

                public Int64 ExcessAmtOverDebPL { get; set; }
            }
            /// <summary>
            /// Each Section35 wrapper has this same shape: one DeductUs35 object. Because of
            /// NullValueHandling.Ignore, a wrapper whose DeductUs35 is null is written as {}
            /// instead of {"DeductUs35":null}. When reading, a missing or null key leaves the
            /// property null, so code that reads the amounts must check for null first.
            /// </summary>
            public class Section35_1_iiJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Same one-member shape as Section35_1_iiJSon. A change to the amount layout reaches
            /// all the wrappers through the shared DeductUs35JSon, but a change to one wrapper's
            /// own members does not carry over to the others.
            /// </summary>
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
            /// Also wraps DeductUs35JSon. Nothing here adds the section wrappers into it, so its
            /// amounts are whatever the caller assigns.
            /// </summary>
            public class TotUs35JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            /// <summary>
            /// Nested objects are written only when non-null. The three Int64 values are always
            /// written. A ScheduleCGJSon built with only SumOfCGIncm set serializes to the three
            /// numeric keys and nothing else.
            /// </summary>
            public class ScheduleCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }
                /// <summary>
                /// SumOfCGIncm, IncmFromVDATrnsf and IncChargeableHeadCapGain appear in the output
                /// even when 0. Nothing in this class ties them to TotalSTCG or TotalLTCG.
                /// </summary>
                public Int64 SumOfCGIncm { get; set; }
                public Int64 IncmFromVDATrnsf { get; set; }
                public Int64 IncChargeableHeadCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }
                /// <summary>
                /// Holds four optional row lists, each omitted when null. An empty list is not
                /// null, so it is written as []. TotDeductClaim is always written and is not summed
                /// from the rows.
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
                    public Int64 TotDeductClaim { get; set; }
                    /// <summary>
                    /// One row of the D list. The dates are plain strings, so no parsing or format
                    /// check happens and any assigned text is written as is. DateofAcquisition and
                    /// DateofPurchase have no ShouldSerialize method, unlike DepositDate, so they
                    /// are written even when empty.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public Int64 CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds a public bool method named ShouldSerialize plus
                        /// the property name by convention and calls it before writing that
                        /// property. If the method returns false, the key is left out. Here null or
                        /// "" returns false, so DepositDate = "" produces no DepositDate key, while
                        /// any other text, even a single space, is written. The method affects
                        /// writing only; reading JSON that lacks the key leaves DepositDate null.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// Same rule for AccountNo: null or "" leaves the key out, and any other
                        /// text, including whitespace, keeps it.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// Same rule for IFSC. The three optional keys are decided independently,
                        /// so a row can carry IFSC without AccountNo.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Unlike the other three row types, this one has no ShouldSerialize methods
                    /// and no deposit, account or IFSC fields. All four keys are always written,
                    /// and the dates are written even when empty.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same layout and omission rules as DeducClaimDtlsUs54DJson, except that the
                    /// first date is DateofTransfer and the cost is CostofNewAsset. Renaming a
                    /// property here changes its JSON key. A ShouldSerialize method must be renamed
                    /// with its property, or Newtonsoft no longer finds it and the key is always
                    /// written.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Matches DeducClaimDtlsUs54GJson field for field and method for method. The
                    /// two are separate types, so an edit to one is not carried to the other.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public Int64 AmtDeducted { get; set; }
                    }
                }
            }
            /// <summary>
            /// Nested objects and the EquityMFonSTT list are omitted when null. The flag string and
            /// every Int64 amount are always written. TotalSTCG is stored as given; nothing here
            /// adds up the parts.
            /// </summary>
            public class ShortTermCapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<EquityMFonSTTJSon> EquityMFonSTT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRITransacSec48DtlJSon NRITransacSec48Dtl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISecur115ADJSon NRISecur115AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOnOtherAssetsJSon SaleOnOtherAssets { get; set; }

                /// <summary>
                /// Has neither an ignore attribute nor a ShouldSerialize method, so a null value is
                /// not dropped here and is written under the serializer's own null setting. Any
                /// text is accepted.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                public Int64 AmtDeemedStcg { get; set; }

                public Int64 TotalAmtDeemedStcg { get; set; }

                public Int64 PassThrIncNatureSTCG { get; set; }

                public Int64 PassThrIncNatureSTCG15Per { get; set; }

                public Int64 PassThrIncNatureSTCG30Per { get; set; }

                public Int64 PassThrIncNatureSTCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }

                public Int64 TotalAmtNotTaxUsDTAAStcg { get; set; }

                public Int64 TotalAmtTaxUsDTAAStcg { get; set; }

                public Int64 TotalSTCG { get; set; }

                /// <summary>
                /// Each list entry pairs a section code string, always written, with one details
                /// object that is written only when not null.
                /// </summary>
                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }
                    /// <summary>
                    /// BalanceCG, LossSec94of7Or94of8 and CapgainonAssets are set independently.
                    /// Nothing derives them from FullConsideration and DeductSec48, so keeping them
                    /// consistent is the caller's job.
                    /// </summary>
                    public class EquityMFonSTTDtlsJSon
                    {
                        public Int64 FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 LossSec94of7Or94of8 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                }
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }
                    /// <summary>
                    /// One row per land or building sale. The two dates are dropped when null or
                    /// empty by their ShouldSerialize methods. Every amount is always written, and
                    /// TotalDedn, Balance and CapgainonAssets are not computed here.
                    /// </summary>
                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            // The conditional returns false for null or "" and true otherwise, the
                            // same result as !String.IsNullOrEmpty used in the deduction rows.
                            return (String.IsNullOrEmpty(DateofPurchase) ? false : true);
                        }
                        public string DateofSale { get; set; }
                        public bool ShouldSerializeDateofSale()
                        {
                            return (String.IsNullOrEmpty(DateofSale) ? false : true);
                        }
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCost { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        public Int64 TotalDedn { get; set; }
                        public Int64 Balance { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }
                /// <summary>
                /// Five amounts, all written even when 0. CapgainonAssets is not derived from
                /// FullConsideration and NetWorthOfDivision.
                /// </summary>
                public class SlumpSaleInStcgJSon
                {
                    public Int64 FMV11UAEii { get; set; }
                    public Int64 FMV11UAEiii { get; set; }
                    public Int64 FullConsideration { get; set; }

                    public Int64 NetWorthOfDivision { get; set; }

                    public Int64 CapgainonAssets { get; set; }
                }
            }

            /// <summary>
            /// A four-amount deduction block. Deductsec481 through Deductsec484 declare the same
            /// four properties and give the same JSON shape, but they are distinct types, so one
            /// cannot be assigned to a property typed as another without copying the fields.
            /// </summary>
            public class DeductSec48JSon
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                /// <summary>
                /// TotalDedn is a stored value, not the sum of the three cost fields; with
                /// AquisitCost 100, ImproveCost 20 and ExpOnTrans 5, it stays 0 unless set to 125.
                /// </summary>
                public Int64 TotalDedn { get; set; }
            }

            /// <summary>
            /// Two amounts, always written.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public Int64 NRItaxSTTPaid { get; set; }
                public Int64 NRItaxSTTNotPaid { get; set; }
            }

            /// <summary>
            /// DeductSec48 is typed Deductsec481, but the JSON key comes from the property name.
            /// The output therefore looks the same as DeductSec48 blocks typed with the other
            /// deduction classes.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                public Int64 FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Same four amounts as DeductSec48JSon, used only by NRISecur115ADJSon.
            /// </summary>
            public class Deductsec481
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }

            /// <summary>
            /// Has the same nine members as NRISecur115ADJSon, plus DeemedSTCGDeprAsset and an
            /// ExemptionOrDednUs54 block typed Exemptionordednus541 that is omitted when null.
            /// </summary>
            public class SaleOnOtherAssetsJSon
            {
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                public Int64 FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec482 DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 DeemedSTCGDeprAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptionordednus541 ExemptionOrDednUs54 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            public class Deductsec482
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }
            /// <summary>
            /// A list of section-code and amount pairs plus a grand total. The list is omitted when
            /// null. ExemptionGrandTotal is always written and is not summed from the rows, so rows
            /// of 40 and 60 do not make it 100 by themselves.
            /// </summary>
            public class Exemptionordednus541
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public Int64 ExemptionGrandTotal { get; set; }

                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }
                    public Int64 ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// Follows the same rules as the short-term class: object members drop out when null,
            /// and the flag and Int64 amounts are always present. TotalLTCG is stored, not
            /// computed.
            /// </summary>
            public class LongTermCapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                /// <summary>
                /// Several members here use classes declared directly in ITRJSon with
                /// lower-case-style names, such as Slumpsaleinltcg; the JSON key still follows the
                /// property name, SlumpSaleInLtcg.
                /// </summary>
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
                /// Like UnutilizedStcgFlag, it has no ignore attribute or ShouldSerialize method,
                /// so it is written even when null.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                public Int64 AmtDeemedLtcg { get; set; }

                public Int64 TotalAmtDeemedLtcg { get; set; }

                public Int64 PassThrIncNatureLTCG { get; set; }

                public Int64 PassThrIncNatureLTCGUs112A { get; set; }

                public Int64 PassThrIncNatureLTCG10Per { get; set; }

                public Int64 PassThrIncNatureLTCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }

                public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }

                public Int64 TotalAmtTaxUsDTAALtcg { get; set; }

                public Int64 TotalLTCG { get; set; }

                /// <summary>
                /// A separate nested SaleofLandBuildJson whose rows add CostOfImprovements and
                /// AquisitCostIndex to the short-term row layout. The list is omitted when null.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    /// <summary>
                    /// Dates are dropped when null or empty, exactly as in the short-term row. All
                    /// amounts are always written.
                    /// </summary>
                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            return (String.IsNullOrEmpty(DateofPurchase) ? false : true);
                        }
                        public string DateofSale { get; set; }
                        public bool ShouldSerializeDateofSale()
                        {
                            return (String.IsNullOrEmpty(DateofSale) ? false : true);
                        }
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCost { get; set; }

                        /// <summary>
                        /// Unlike the other nested objects in this row, this property has no
                        /// JsonProperty attribute. A null value is not dropped by an attribute and
                        /// is written under the serializer's null setting.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }

                        public Int64 AquisitCostIndex { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        public Int64 TotalDedn { get; set; }
                        public Int64 Balance { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }


                        /// <summary>
                        /// Wraps an optional list of improvement entries, omitted when null.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is a 32-bit int while the amounts are Int64. Nothing here
                                /// checks that serial numbers are unique or in order, and the
                                /// entries are written in list order.
                                /// </summary>
                                public int slno { get; set; }
                                public Int64 ImproveCost { get; set; }
                                public string ImproveDate { get; set; }
                                public Int64 CostOfImpIndex { get; set; }
                            }
                        }

                    }
                }
            }

            /// <summary>
            /// Holds only a grand total, always written.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public Int64 ExemptionGrandTotal { get; set; }
            }

            /// <summary>
            /// Extends the short-term slump-sale fields with SlumpBalance and DeductionUnderSec54.
            /// All seven amounts are always written and none is derived from the others.
            /// </summary>
            public class Slumpsaleinltcg
            {
                public Int64 FMV11UAEii { get; set; }
                public Int64 FMV11UAEiii { get; set; }
                public Int64 FullConsideration { get; set; }
                public Int64 NetWorthOfDivision { get; set; }
                public Int64 SlumpBalance { get; set; }
                public Int64 DeductionUnderSec54 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// The full consideration and balance are always written. The Deductsec483 block is
            /// written only when not null, and BalanceCG is not computed from it.
            /// </summary>
            public class Saleofbondsdebntr
            {
                public Int64 FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec483 DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
            }
            public class Deductsec483
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }

            /// <summary>
            /// The section code string is always written, and the details object only when not
            /// null. The details use Deductsec484 for their deduction block.
            /// </summary>
            public class Proviso112applicable
            {
                public string Proviso112SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112applicabledtls Proviso112Applicabledtls { get; set; }
            }

            /// <summary>
            /// Same three-part shape as Saleofbondsdebntr: consideration, optional deduction block
            /// and a stored balance.
            /// </summary>
            public class Proviso112applicabledtls
            {
                public Int64 FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec484 DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
            }
            public class Deductsec484
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }
            /// <summary>
            /// A single amount, always written, including when 0.
            /// </summary>
            public class Saleofequityshareus112a
            {
                public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// A single stored balance with no deduction details, always written.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public Int64 BalanceCG { get; set; }
            }
        }
    }
}
