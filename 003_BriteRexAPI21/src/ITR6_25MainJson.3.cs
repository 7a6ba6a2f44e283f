/*
 * Describes the Newtonsoft.Json shapes for the section 35 deduction block and the capital-gains
 * schedule inside the ITRJSon model of ITR6_25MainJson. The classes only store values and hold no
 * logic. A caller fills the nested objects, and the serializer walks them, using each property
 * name as the JSON key, so renaming a property changes the output. Reference properties marked
 * NullValueHandling.Ignore are left out when null. With default serializer settings, every long is
 * written even when zero. Several string fields have ShouldSerialize methods so that null or empty
 * text is omitted instead of written.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class DeductionUs35JSon
            {
                /// <summary>
                /// A section left null is omitted from the output instead of written as null. On
                /// reading, a JSON null leaves the property unset, so consumers must null-check
                /// each section before reaching into its DeductUs35.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiJSon Section35_1_ii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiaJSon Section35_1_iia { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiiJSon Section35_1_iii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_ivJSon Section35_1_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2AAJSon Section35_2AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2ABJSon Section35_2AB { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCCJSon Section35_CCC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCDJSon Section35_CCD { get; set; }
                /// <summary>
                /// TotUs35 has the same wrapper shape as the sections above, but nothing here sums
                /// them into it, so the caller must keep the total consistent with the sections it
                /// fills.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }
            /// <summary>
            /// Each Section35_* wrapper and TotUs35JSon holds a single DeductUs35 object, so every
            /// section nests as "Section...": {"DeductUs35": {...}} rather than putting the amounts
            /// directly under the section key.
            /// </summary>
            public class Section35_1_iJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// All three amounts are plain longs with no attribute, so all three keys are always
            /// written, even at zero. A key missing from input JSON leaves 0. The code does not
            /// link the three values to each other.
            /// </summary>
            public class DeductUs35JSon
            {
                public long AmtDebPL { get; set; }
                public long AmtUs35Allowable { get; set; }
                public long ExcessAmtOverDebPL { get; set; }
            }
            /// <summary>
            /// The wrapper classes are separate types with identical shape. In JSON they differ
            /// only by the parent key they sit under, so moving an object between sections means
            /// building a new wrapper of the target type.
            /// </summary>
            public class Section35_1_iiJSon
            {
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
            public class TotUs35JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            //schedule CG

            public class ScheduleCGJSon
            {
                /// <summary>
                /// Both capital-gain halves disappear from the output when null, so a schedule with
                /// only short-term data carries no LongTermCapGain key at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }

                /// <summary>
                /// SumOfCGIncm, IncmFromVDATrnsf and IncChargeableHeadCapGain are stored values
                /// only. Nothing here derives them from the nested objects, so whoever fills the
                /// schedule sets them.
                /// </summary>
                public long SumOfCGIncm { get; set; }

                public long IncmFromVDATrnsf { get; set; }

                public long IncChargeableHeadCapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }

                /// <summary>
                /// A null list is omitted, but an empty list is still written as []. TotDeductClaim
                /// is not computed from the four lists and must be set separately.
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
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// DateofAcquisition and DateofPurchase have no ShouldSerialize method or
                    /// attribute, so with default settings a null value is written as null. The
                    /// deposit and bank fields below are dropped instead.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }

                        public long CostofNewLandBuilding { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds a public bool method named ShouldSerialize plus
                        /// the property name and calls it for each object it writes. A false result
                        /// drops the key. DepositDate of null or "" gives false and no key, while "
                        /// " counts as non-empty and is written. This check affects only writing,
                        /// never reading.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (String.IsNullOrEmpty(DepositDate))
                                return false;
                            else
                                return true;
                        }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// Same rule for AccountNo. If the property is renamed, this method must be
                        /// renamed with it, or the serializer stops calling it and writes the key
                        /// again.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (String.IsNullOrEmpty(AccountNo))
                                return false;
                            else
                                return true;
                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// IFSC follows the same null-or-empty rule, so a claim with no bank
                        /// details emits none of DepositDate, AccountNo or IFSC, provided all three
                        /// are blank.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (String.IsNullOrEmpty(IFSC))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Written on every entry, including zero.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// This class has no ShouldSerialize methods or attributes, so all four keys
                    /// appear on every entry. A null date is written as null under default
                    /// settings.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }

                        public long AmtInvested { get; set; }

                        public string DateofInvestment { get; set; }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Uses the same conditional-write pattern as the 54D entry, but the first two
                    /// fields are DateofTransfer and CostofNewAsset rather than DateofAcquisition
                    /// and CostofNewLandBuilding.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }

                        public long CostofNewAsset { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (String.IsNullOrEmpty(DepositDate))
                                return false;
                            else
                                return true;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (String.IsNullOrEmpty(AccountNo))
                                return false;
                            else
                                return true;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (String.IsNullOrEmpty(IFSC))
                                return false;
                            else
                                return true;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Identical in shape to the 54G entry yet a separate type, so instances cannot
                    /// be moved between the two lists without copying field by field.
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
                            if (String.IsNullOrEmpty(DepositDate))
                                return false;
                            else
                                return true;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (String.IsNullOrEmpty(AccountNo))
                                return false;
                            else
                                return true;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (String.IsNullOrEmpty(IFSC))
                                return false;
                            else
                                return true;
                        }
                        public long AmtDeducted { get; set; }
                    }
                }
            }

            public class ShortTermCapGainJSon
            {
                /// <summary>
                /// Each block below with NullValueHandling.Ignore is skipped when null, so only the
                /// kinds of short-term transfer that were filled in appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }

                /// <summary>
                /// A null list is omitted, and an empty list is written as [].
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
                /// This string has no attribute, so a null flag is written as null rather than left
                /// out.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                /// <summary>
                /// The amounts from here to TotalSTCG are plain longs, all written even at zero.
                /// None is computed from the nested blocks, so TotalSTCG holds whatever the caller
                /// assigns.
                /// </summary>
                public long AmtDeemedStcg { get; set; }
                public long TotalAmtDeemedStcg { get; set; }
                public long PassThrIncNatureSTCG { get; set; }

                public long PassThrIncNatureSTCG15Per { get; set; }

                public long PassThrIncNatureSTCG20Per { get; set; }

                public long PassThrIncNatureSTCG30Per { get; set; }

                public long PassThrIncNatureSTCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                public long TotalAmtTaxUsDTAAStcg { get; set; }
                public long TotalSTCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }

                /// <summary>
                /// Nested inside ShortTermCapGainJSon, so it is a different type from the class of
                /// the same name inside LongTermCapGainJSon. A change to one does not reach the
                /// other.
                /// </summary>
                public class CapitalLossBuyBackSharesJson
                {
                    public long TotalCapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// This list has no attribute, so a null list is written as null under default
                    /// settings, unlike the Ignore-marked lists elsewhere.
                    /// </summary>
                    public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                }
                public class CapitalLossBuyBackSharesDtlsJson
                {
                    /// <summary>
                    /// Rate is free text, not a number, and no format is checked here.
                    /// </summary>
                    public string Rate { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// EquityMFonSTTDtls and EquityMFonSTTDtls_BE have no attribute, so an unset one is
                /// written as null. TotalCapGainonassets is set directly, not added up from them.
                /// </summary>
                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }

                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }

                    public EquityMFonSTTDtls_BEJSon EquityMFonSTTDtls_BE { get; set; }

                    public long TotalCapGainonassets { get; set; }

                    /// <summary>
                    /// Has the same fields as EquityMFonSTTDtlsJSon, with DeductSec48 omitted when
                    /// null. CapgainonAssets is stored as given, not derived from BalanceCG and
                    /// LossSec94of7Or94of8.
                    /// </summary>
                    public class EquityMFonSTTDtls_BEJSon
                    {
                        public long FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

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
                /// A null SaleofLandBuildDtls list is omitted, so a sale block can appear as an
                /// empty object.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Uses the same ShouldSerialize rule as the deduction entries: a null or
                        /// empty purchase date leaves the key out of the written JSON.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (String.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else
                                return true;
                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// A missing sale date is likewise dropped rather than written as "" or
                        /// null.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (String.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The amounts through Balance are always written. TotalDedn and Balance
                        /// are not calculated from the cost fields in this class.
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
                        /// The exemption block and the transfer details below are both dropped when
                        /// null. CapgainonAssets between them is always written.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                    }
                }

                /// <summary>
                /// Every field in the slump-sale block is a long, so all five keys appear whenever
                /// the block itself is non-null.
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
            /// TotalDedn is stored alongside the three cost items but is not their computed sum.
            /// The caller must keep it consistent.
            /// </summary>
            public class DeductSec48JSon
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Four long fields. The block as a whole is omitted from ShortTermCapGainJSon when
            /// null.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public long NRItaxSTTPaid { get; set; }
                public long NRItaxSTTPaidTransferBE { get; set; }
                public long NRItaxSTTPaidTransferAE { get; set; }
                public long NRItaxSTTNotPaid { get; set; }
            }
            public class NRISecur115ADJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }

                public long FairMrktValueUnqshr { get; set; }

                public long FullValueConsdSec50CA { get; set; }

                public long FullValueConsdOthUnqshr { get; set; }

                public long FullConsideration { get; set; }
                /// <summary>
                /// The property's type is Deductsec481, but the JSON key comes from the property
                /// name, so the output key is still DeductSec48, the same as in the other blocks.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }

                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Same fields as DeductSec48JSon but a distinct type, so a DeductSec48JSon instance
            /// cannot be assigned here without copying.
            /// </summary>
            public class Deductsec481
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Mirrors NRISecur115ADJSon and adds DeemedSTCGDeprAsset and an optional exemption
            /// block. Its DeductSec48 key uses yet another type of the same shape, Deductsec482.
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
            /// <summary>
            /// Same field layout as DeductSec48JSon and Deductsec481. The three classes are kept
            /// separate and are not interchangeable in code.
            /// </summary>
            public class Deductsec482
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// ExemptionGrandTotal is set independently of the detail list, and a null list is left
            /// out of the output.
            /// </summary>
            public class Exemptionordednus541
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                public long ExemptionGrandTotal { get; set; }
                /// <summary>
                /// ExemptionSecCode is plain text. This class does not check it against any set of
                /// codes.
                /// </summary>
                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }

                    public long ExemptionAmount { get; set; }
                }
            }

            public partial class LongTermCapGainJSon
            {
                /// <summary>
                /// Each reference block is omitted when null, as in the short-term half.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112ApplicableJson Proviso112Applicable { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIProvisoSec48JSon NRIProvisoSec48 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOnSec112and115JSon NRIOnSec112and115 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISaleOfEquityShareUs112AJSon NRISaleOfEquityShareUs112A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }

                /// <summary>
                /// Like UnutilizedStcgFlag, a null value here is written as null, not skipped.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                /// <summary>
                /// The deemed-gain amounts come in plain, TransferBE and TransferAE variants, all
                /// written even when zero. Nothing here checks that the variants add up.
                /// </summary>
                public long AmtDeemedLtcg { get; set; }

                public long AmtDeemedLtcgTransferBE { get; set; }

                public long AmtDeemedLtcgTransferAE { get; set; }

                public long TotalAmtDeemedLtcg { get; set; }

                public long TotalAmtDeemedLtcgTransferBE { get; set; }

                public long TotalAmtDeemedLtcgTransferAE { get; set; }

                public long PassThrIncNatureLTCG { get; set; }

                /// <summary>
                /// Underscores in property names pass unchanged into the JSON keys, so
                /// PassThrIncNatureLTCGUs112A12_5Per is written with that exact spelling.
                /// </summary>
                public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }

                public long PassThrIncNatureLTCGUs112A { get; set; }

                public long PassThrIncNatureLTCG10Per { get; set; }
                public long PassThrIncNatureLTCG12_5Per { get; set; }
                public long PassThrIncNatureLTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                public long TotalAmtTaxUsDTAALtcg { get; set; }

                /// <summary>
                /// TotalLTCG is assigned by the caller, not summed from the blocks above.
                /// </summary>
                public long TotalLTCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }

                /// <summary>
                /// A separate type from the short-term CapitalLossBuyBackSharesJson despite the
                /// identical name and fields. Its detail list is also written as null when unset.
                /// </summary>
                public class CapitalLossBuyBackSharesJson
                {
                    public long TotalCapitalLossBuyBackShares { get; set; }
                    public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                }
                public partial class CapitalLossBuyBackSharesDtlsJson
                {
                    /// <summary>
                    /// Rate is kept as a string. Amount is a long written even at zero.
                    /// </summary>
                    public string Rate { get; set; }
                    public long Amount { get; set; }
                }
            }
            // schedule CG end

        }
    }
}
