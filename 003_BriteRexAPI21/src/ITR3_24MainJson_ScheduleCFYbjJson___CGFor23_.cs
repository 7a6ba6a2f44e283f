/*
 * Declares nested data classes that Newtonsoft.Json maps to and from the capital-gains part of a
 * JSON return document. Scalar amounts are Int64, dates and codes are strings, and repeating rows
 * are List<T> properties whose element classes are declared beside them. Output is shaped in two
 * ways. NullValueHandling.Ignore drops a null property, and ShouldSerializeX methods, which
 * Newtonsoft.Json finds by naming convention, drop a string that is null or empty. Callers set
 * properties and serialize the root, or deserialize JSON into it. No totals are computed and no
 * call order is required.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class Proviso112ApplicableJson
                    {
                        public partial class Proviso112ApplicabledtlsJson
                        {
                            /// <summary>
                            /// Under default serializer settings an unset Int64 here is written as
                            /// 0, because the type cannot be null.
                            /// </summary>
                            public Int64 BalanceCG { get; set; }
                            public Int64 DeductionUs54F { get; set; }
                            public Int64 CapgainonAssets { get; set; }
                        }
                    }
                    /// <summary>
                    /// SaleOfEquityShareUs112AJson has the same three Int64 fields as
                    /// Proviso112ApplicabledtlsJson and NRISaleOfEquityShareUs112AJson. It is a
                    /// distinct type, so its JSON shape can change without affecting theirs.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// NRIProvisoSec48Json keeps BalanceCG and DeductionUs54F but has
                    /// LTCGWithoutBenefit in place of CapgainonAssets, so its key set differs from
                    /// the three-field classes around it.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public Int64 LTCGWithoutBenefit { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 BalanceCG { get; set; }

                    }
                    /// <summary>
                    /// Rows are wrapped in a list so the JSON carries an array of detail objects,
                    /// and each row has its own SectionCode.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// With NullValueHandling.Ignore a null list is left out of the output, and
                        /// a JSON null leaves the property unset on read. An empty list is not
                        /// null, so it is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        /// <summary>
                        /// Each row repeats the consideration breakdown of SaleofAssetNAJson,
                        /// except that the deduction is a single DeductionUs54F amount rather than
                        /// an ExemptionOrDednUs54 object.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            /// <summary>
                            /// SectionCode is a free string that is not checked against any set of
                            /// values.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public Int64 FullValueConsdRecvUnqshr { get; set; }
                            public Int64 FairMrktValueUnqshr { get; set; }
                            public Int64 FullValueConsdSec50CA { get; set; }
                            public Int64 FullValueConsdOthUnqshr { get; set; }
                            public Int64 FullConsideration { get; set; }
                            /// <summary>
                            /// DeductSec48 has no NullValueHandling attribute, so under default
                            /// settings a null reference is written as JSON null rather than
                            /// omitted.
                            /// </summary>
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
                    /// Amounts come in two triples, one per asset category: sale, deduction and
                    /// balance. Balances are not computed here. A sale of 500000 with a deduction
                    /// of 100000 and an unset balance serializes the balance as 0.
                    /// </summary>
                    public class NRISaleofForeignAssetJson {
                        public Int64 SaleonSpecAsset { get; set; }
                        public Int64 DednSpecAssetus115 { get; set; }
                        public Int64 BalonSpeciAsset { get; set; }
                        public Int64 SaleOtherSpecAsset { get; set; }
                        public Int64 DednOtherSpecAssetus115 { get; set; }
                        public Int64 BalOtherthanSpecAsset { get; set; }
                   }
                    /// <summary>
                    /// SaleofAssetNAJson holds one sale, not a list. Its exemption part is the
                    /// ExemptionOrDednUs54JSon declared on ITRJSon, which is reached by its simple
                    /// name through the enclosing class scope.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        /// <summary>
                        /// FullConsideration is not derived from the four component values above
                        /// it, so a caller that sets the components must also set this total.
                        /// </summary>
                        public Int64 FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        /// <summary>
                        /// Unlike the same property on SaleofLandBuildDtlsJson, this one has no
                        /// NullValueHandling attribute. Under default settings a null here is
                        /// emitted as JSON null.
                        /// </summary>
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// SaleofLandBuildJson only holds the list; all figures live on each
                    /// SaleofLandBuildDtlsJson row.
                    /// </summary>
                    public class SaleofLandBuildJson {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildDtlsJson {
                            /// <summary>
                            /// Both dates are strings passed through unchanged. Their format is
                            /// whatever the caller supplies, and nothing parses them or checks
                            /// their order.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            public Int64 FullConsideration { get; set; }
                            public Int64 PropertyValuation { get; set; }
                            /// <summary>
                            /// FullConsideration, PropertyValuation and FullConsideration50C are
                            /// independent inputs; nothing here compares them or chooses between
                            /// them.
                            /// </summary>
                            public Int64 FullConsideration50C { get; set; }
                            public Int64 AquisitCost { get; set; }
                            public Int64 ImproveCost { get; set; }
                            public Int64 AquisitCostIndex { get; set; }
                            public Int64 ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn is not summed from the cost fields above it. It stays 0
                            /// until the caller assigns it, whatever those fields hold.
                            /// </summary>
                            public Int64 TotalDedn { get; set; }


                            /// <summary>
                            /// CostOfImprovements can itemize improvement spending, while
                            /// ImproveCost above is a single figure. This class does not reconcile
                            /// the two.
                            /// </summary>
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public class CostOfImprovementsJson {
                                /// <summary>
                                /// Only the inner list is dropped when null. The CostOfImprovements
                                /// object has no such attribute, so if unset it is written as null
                                /// under default settings.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// slno is an int with no uniqueness or sequence check, so
                                    /// duplicate or gapped numbers pass straight into the JSON.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public Int64 ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public Int64 CostOfImpIndex { get; set; }
                                }
                            }
                            /// <summary>
                            /// This row uses the key Balance, not the BalanceCG used by the other
                            /// classes.
                            /// </summary>
                            public Int64 Balance { get; set; }
                            /// <summary>
                            /// A row with no exemption object therefore has no ExemptionOrDednUs54
                            /// key at all, rather than a null one.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                            public Int64 CapgainonAssets { get; set; }
                            /// <summary>
                            /// TrnsfImmblPrprty has no NullValueHandling attribute, so under
                            /// default settings a null reference appears as JSON null.
                            /// </summary>
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        
                        }
                    }



                }
                /// <summary>
                /// DeducClaimInfoJson groups claim rows by section into separate lists, each
                /// omitted when null. A total and an optional DeductPAN follow the lists.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    /// <summary>
                    /// DeducClaimDtls54n54FJson is the element type of both DeducClaimDtlsUs54 and
                    /// DeducClaimDtlsUs54F, so rows in those two lists share one set of JSON keys.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls this before writing DepositDate and skips the
                        /// property when the method returns false, which happens for null or empty.
                        /// A whitespace-only string is not empty and is still written.
                        /// </summary>
                        public bool ShouldSerializeDepositDate() { if (!System.String.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// AccountNo follows the same rule. The three deposit strings are tested
                        /// independently, so a row can carry AccountNo without DepositDate.
                        /// </summary>
                        public bool ShouldSerializeAccountNo() { if (!System.String.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// IFSC is also omitted when null or empty. AmtDeposited and AmtDeducted
                        /// have no such method and are always written, as 0 if unset.
                        /// </summary>
                        public bool ShouldSerializeIFSC() { if (!System.String.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// AmtDeducted is not capped by or derived from AmtDeposited or
                        /// CostofNewResHouse.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                    /// <summary>
                    /// DeducClaimDtlsUs54BJson follows the same pattern, with CostofNewAgriLand in
                    /// place of the house cost and the same three conditional strings.
                    /// </summary>
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!System.String.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!System.String.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeIFSC() { if (!System.String.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public string IFSC { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    /// <summary>
                    /// DeducClaimDtlsUs54DJson keys the row on DateofAcquisition instead of
                    /// DateofTransfer. The rest matches the other rows that carry deposits.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public Int64 CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!System.String.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!System.String.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeIFSC() { if (!System.String.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public string IFSC { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    /// <summary>
                    /// DeducClaimDtls54ECn115FJson has no deposit fields and no ShouldSerialize
                    /// methods. All four properties are written for every row, with strings as null
                    /// when unset under default settings.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// The element type is DeducClaimDtls54n54FJson, the same as
                    /// DeducClaimDtlsUs54, so entries in both lists have identical keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    public class DeducClaimDtlsUs54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!System.String.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!System.String.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeIFSC() { if (!System.String.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public string IFSC { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA both hold DeducClaimDtls54GJson
                    /// rows, so their JSON entries have the same keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!System.String.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!System.String.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeIFSC() { if (!System.String.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public string IFSC { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!System.String.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!System.String.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeIFSC() { if (!System.String.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public string IFSC { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// DeducClaimDtls115FJson has the same four fields as
                    /// DeducClaimDtls54ECn115FJson but is a separate type.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// TotDeductClaim is not computed from the lists. With two rows deducting
                    /// 100000 and 50000, it still serializes as 0 unless the caller assigns it.
                    /// </summary>
                    public Int64 TotDeductClaim { get; set; }
                    /// <summary>
                    /// The test is written the other way round from the row methods but gives the
                    /// same result: DeductPAN is omitted when null or empty and written otherwise.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN() { if (System.String.IsNullOrEmpty(DeductPAN)) return false; else return true; }
                    public string DeductPAN { get; set; }
                }
                /// <summary>
                /// CurrYrLossesJson is laid out as a grid. InLossSetOff, TotLossSetOff and
                /// LossRemainSetOff each carry one column per loss bucket. Each In… row carries
                /// CurrYearIncome, columns for losses from other buckets set against it, and
                /// CurrYrCapGain.
                /// </summary>
                public class CurrYrLossesJson
                {
                    public InLossSetOffJson InLossSetOff { get; set; }
                    /// <summary>
                    /// These are seven bucket columns: four short-term and three long-term.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }
                    public InStcg15PerJson InStcg15Per { get; set; }
                    /// <summary>
                    /// Each short-term row leaves out its own bucket's column and has no long-term
                    /// columns. InStcg15Per, for example, has no StclSetoff15Per.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    /// <summary>
                    /// InStcg30PerJson leaves out StclSetoff30Per.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    /// <summary>
                    /// InStcgAppRateJson leaves out StclSetoffAppRate.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    /// <summary>
                    /// InStcgDTAARateJson leaves out StclSetoffDTAARate.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    /// <summary>
                    /// Each long-term row takes all four short-term columns plus the long-term ones
                    /// except its own. InLtcg10Per, for example, has no LtclSetOff10Per.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                        /// <summary>
                        /// CurrYrCapGain is stored, not derived. For CurrYearIncome 200000 with
                        /// 50000 set off, the class will not produce 150000; the caller must set
                        /// it.
                        /// </summary>
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    /// <summary>
                    /// InLtcg20PerJson leaves out LtclSetOff20Per.
                    /// </summary>
                    public class InLtcg20PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    /// <summary>
                    /// InLtcgDTAARateJson leaves out LtclSetOffDTAARate.
                    /// </summary>
                    public class InLtcgDTAARateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    /// <summary>
                    /// TotLossSetOffJson and LossRemainSetOffJson repeat the seven-column layout as
                    /// separate types. No total or remainder is computed between them.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }
                    public class LossRemainSetOffJson
                    {
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }
                }

                /// <summary>
                /// There are eight wrapper objects, one per bucket, each holding only a DateRange.
                /// The wrapper level makes the JSON nest DateRange under a bucket key.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                    public class ShortTermUnder15PerJson
                    {
                        /// <summary>
                        /// This property has no NullValueHandling attribute, so under default
                        /// settings a null DateRange is written as null.
                        /// </summary>
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public class ShortTermUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public class ShortTermUnderAppRateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                    public class LongTermUnder10PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                    public class LongTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                    public class LongTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                }


            }
            /// <summary>
            /// ExemptionOrDednUs54JSon sits directly under ITRJSon. SaleofAssetNAJson and
            /// SaleofLandBuildDtlsJson both reach it by simple name, so they serialize the same
            /// shape.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// A null detail list is omitted, but ExemptionGrandTotal is still written because
                /// it is Int64.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// ExemptionSecCode is an unchecked string, so rows with duplicate codes are
                    /// kept as separate entries.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public Int64 ExemptionAmount { get; set; }
                }
                /// <summary>
                /// ExemptionGrandTotal is not summed from the rows. Rows of 40000 and 60000 leave
                /// it at 0 until the caller sets it.
                /// </summary>
                public Int64 ExemptionGrandTotal { get; set; }
             

            }

            public partial class Schedule112AJSon {


                /// <summary>
                /// The per-security rows are followed by scheme-level totals, and nothing here sums
                /// the rows into those totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                public partial class Schedule112ADtlsJson
                {
                    /// <summary>
                    /// ShareOnOrBefore is a plain string, not a bool or date, and is written
                    /// exactly as set.
                    /// </summary>
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// NumSharesUnits and SalePricePerShareUnit are double, so fractional values
                    /// survive, while TotSaleValue is Int64. For example, 10.5 units at 101.25 give
                    /// 1063.125, which the caller must convert to a whole number before storing it
                    /// in TotSaleValue.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    public Int64 TotSaleValue { get; set; }
                    public Int64 CostAcqWithoutIndx { get; set; }
                    /// <summary>
                    /// AcquisitionCost is double while CostAcqWithoutIndx beside it is Int64, so
                    /// the two cost fields can carry different precision in the JSON.
                    /// </summary>
                    public double AcquisitionCost { get; set; }
                    /// <summary>
                    /// This gain is stored as given; it is not derived from the sale value or cost
                    /// fields.
                    /// </summary>
                    public Int64 LTCGBeforelower6and11 { get; set; }

                }
                /// <summary>
                /// For rows with TotSaleValue 1000 and 2500, SaleValue112A stays 0 unless the
                /// caller sets it to 3500.
                /// </summary>
                public Int64 SaleValue112A { get; set; }
                public Int64 CostAcqWithoutIndx112A { get; set; }
                public Int64 AcquisitionCost112A { get; set; }
                public Int64 LTCGBeforelowerB1B2112A { get; set; }
                public Int64 FairMktValueCapAst112A { get; set; }
                public Int64 ExpExclCnctTransfer112A { get; set; }
                /// <summary>
                /// Deductions112A and Balance112A are plain inputs; the class keeps no relation
                /// between them and the other totals.
                /// </summary>
                public Int64 Deductions112A { get; set; }
                public Int64 Balance112A { get; set; }

            }

        }
    }
}
