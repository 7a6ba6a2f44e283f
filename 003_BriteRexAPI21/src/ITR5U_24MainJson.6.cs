/*
 * Defines nested data classes that Newtonsoft.Json maps to and from JSON for section-35 deduction
 * amounts, the capital-gain schedule and deduction claims; the classes hold properties and, in
 * some, ShouldSerialize methods, and no attribute renames a key. Control passes only through the
 * serializer, which walks ScheduleCGJson into its short-term and long-term groups, then into
 * per-item detail classes and lists, and into DeducClaimInfoJson's claim lists. Two mechanisms
 * trim output: properties marked NullValueHandling.Ignore are left out when null, and public
 * ShouldSerialize methods, which Newtonsoft finds by name, drop string fields that are null or
 * empty. Amounts are long values that default to 0 and are never null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleESRJson
                {
                    public partial class DeductionUs35JSon
                    {
                        /// <summary>
                        /// Wraps one Deductus35JSon under the key DeductUs35; Section35_CCDJSon and
                        /// Totus35JSon below have exactly the same single-property shape, so their
                        /// JSON differs only in where the wrapper is placed.
                        /// </summary>
                        public class Section35_CCCJSon
                        {
                            /// <summary>
                            /// Spelled from ITRJson down because Deductus35JSon is declared in
                            /// ITR5Json, outside the enclosing classes; the short name would
                            /// resolve to the same type. With no Ignore attribute, a null value is
                            /// written or skipped according to the serializer settings.
                            /// </summary>
                            public ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Section35_CCDJSon
                        {
                            public ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Totus35JSon
                        {
                            public ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Holds the three amounts used by all three section-35 wrappers. As long values
                /// they cannot be null, so each one is written, as 0 when never set, unless the
                /// serializer settings drop default values.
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
                    /// ShortTermCapGain and LongTermCapGain carry no Ignore attribute, unlike
                    /// DeducClaimInfo, so whether a null group appears as a null key depends on the
                    /// serializer settings.
                    /// </summary>
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    /// <summary>
                    /// These totals are plain settable values: nothing in these classes adds up the
                    /// detail amounts, so the caller must fill them in, and no check ties them to
                    /// the fields they summarise.
                    /// </summary>
                    public long SumOfCGIncm { get; set; }
                    public long IncmFromVDATrnsf { get; set; }
                    public long IncChargeableHeadCapGain { get; set; }
                    /// <summary>
                    /// The only optional block at this level: with Ignore, a null value leaves the
                    /// key out when writing, and a JSON null met when reading is skipped, so the
                    /// property stays null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }
                    public CurrYrLossesJson CurrYrLosses { get; set; }
                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                    public class ShortTermCapGainJSon
                    {
                        /// <summary>
                        /// Binds to the SaleofLandBuildJson nested inside ShortTermCapGainJSon,
                        /// because lookup searches the innermost enclosing class first; the
                        /// long-term group has its own class of the same name with more fields.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                        /// <summary>
                        /// A null list follows the serializer settings, while an empty list is
                        /// always written as [], so callers must choose which of the two they mean.
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                        public NRISecur115ADJson NRISecur115AD { get; set; }
                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                        /// <summary>
                        /// UnutilizedStcgFlag has no ShouldSerialize method, so an empty string is
                        /// written as "" rather than omitted, unlike the date fields in the detail
                        /// classes; the UnutilizedCg block that follows is dropped when null.
                        /// </summary>
                        public string UnutilizedStcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedStcg { get; set; }
                        public long AmtDeemedStcg45iv { get; set; }
                        /// <summary>
                        /// TotalAmtDeemedStcg is stored separately and is not computed from
                        /// AmtDeemedStcg and AmtDeemedStcg45iv; setting the two parts leaves it at
                        /// 0 until it is set too.
                        /// </summary>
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
                        /// TotalSTCG is likewise a stored value, not a sum of the sections above
                        /// it.
                        /// </summary>
                        public long TotalSTCG { get; set; }
                        /// <summary>
                        /// Short-term slump-sale figures; the long-term counterpart adds
                        /// SlumpBalance and DeductionUnderSec54 between the net worth and the gain.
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
                        /// NRISecur115ADJson and SaleOnOtherAssetsJson share their first nine
                        /// fields, and SaleOnOtherAssetsJson adds DeemedSTCGDeprAsset and
                        /// ExemptionOrDednUs54; they are separate types with no common base, so one
                        /// cannot be passed where the other is expected.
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
                        /// One list item: the detail block is dropped when null, while
                        /// MFSectionCode has no such rule and follows the serializer settings.
                        /// </summary>
                        public class EquityMFonSTTJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                            public string MFSectionCode { get; set; }
                        }
                        /// <summary>
                        /// Short-term land and building sales as a list of rows; each row has no
                        /// indexed cost and no improvement list, which the long-term class of the
                        /// same name adds.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Newtonsoft calls a public bool method named ShouldSerialize plus
                                /// the property name before writing that property. Here
                                /// DateofPurchase = "" gives IsNullOrEmpty true, the method returns
                                /// false and the key is left out, while " " is not empty and is
                                /// written. Reading JSON never calls it.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true;
                                }
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// Same rule for DateofSale: null or "" omits the key, and any
                                /// other string, even whitespace, is written unchanged.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (string.IsNullOrEmpty(DateofSale)) return false; else return true;
                                }
                                /// <summary>
                                /// These amounts are independent settable values; no code here
                                /// derives TotalDedn, Balance or CapgainonAssets from the others.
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
                                /// This ExemptionOrDednUs54 has no Ignore attribute, while the
                                /// long-term row marks the same property with Ignore, so a null
                                /// value is handled differently in the two rows.
                                /// </summary>
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                        }

                    }
                    /// <summary>
                    /// Long-term capital-gain group: same overall pattern as the short-term group,
                    /// with optional land sales, unutilized-gain block and DTAA block, and totals
                    /// stored rather than computed.
                    /// </summary>
                    public class LongTermCapGainJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                        /// <summary>
                        /// Proviso112ApplicableJson always carries its section code, while the
                        /// detail block below is dropped when null, leaving only the code in the
                        /// output.
                        /// </summary>
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        public string UnutilizedLtcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedLtcg { get; set; }
                        public long AmtDeemedLtcg45iv { get; set; }
                        /// <summary>
                        /// TotalAmtDeemedLtcg is stored independently of the two deemed amounts
                        /// above it.
                        /// </summary>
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
                        /// TotalLTCG is set by the caller; nothing here sums the section gains into
                        /// it.
                        /// </summary>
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
                        public class SaleofBondsDebntrJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                        public class Proviso112ApplicableJson
                        {
                            public string Proviso112SectionCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                            public class Proviso112ApplicabledtlsJson
                            {
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                        }
                        /// <summary>
                        /// Single-amount wrappers like this one and NRISaleOfEquityShareUs112AJson
                        /// still produce a nested object, so the JSON is {"CapgainonAssets": n}
                        /// rather than a bare number.
                        /// </summary>
                        public class SaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }
                        public class NRIProvisoSec48Json
                        {
                            public long BalanceCG { get; set; }
                        }
                        public class NRIOnSec112and115Json
                        {
                            /// <summary>
                            /// Each row carries its own SectionCode, so several sections can share
                            /// the one list; a null list follows the serializer settings.
                            /// </summary>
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
                        /// Long-term land and building rows: over the short-term row it adds
                        /// AquisitCostIndex and a CostOfImprovements block, and marks
                        /// ExemptionOrDednUs54 as optional.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Same conditional-serialization rule as the short-term row: a
                                /// null or empty DateofPurchase omits the key.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true;
                                }
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// A null or empty DateofSale omits the key; reading JSON is
                                /// unaffected.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (string.IsNullOrEmpty(DateofSale)) return false; else return true;
                                }
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                /// <summary>
                                /// AquisitCostIndex is stored next to AquisitCost and is not
                                /// computed from it here.
                                /// </summary>
                                public long AquisitCostIndex { get; set; }
                                public long ImproveCost { get; set; }
                                /// <summary>
                                /// The block itself has no Ignore attribute but its inner list
                                /// does, so a non-null CostOfImprovements with a null list is
                                /// written as an empty object {}.
                                /// </summary>
                                public CostOfImprovementsJson CostOfImprovements { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                                public class CostOfImprovementsJson
                                {
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        /// <summary>
                                        /// slno is an int set by the caller; nothing here numbers
                                        /// rows or checks that values are unique or in order.
                                        /// </summary>
                                        public int slno { get; set; }
                                        public long ImproveCost { get; set; }
                                        /// <summary>
                                        /// ImproveDate has no ShouldSerialize method, so an empty
                                        /// string is written as "" rather than omitted.
                                        /// </summary>
                                        public string ImproveDate { get; set; }
                                        public long CostOfImpIndex { get; set; }
                                    }
                                }
                            }
                        }
                    }
                    public partial class DeducClaimInfoJson
                    {
                        /// <summary>
                        /// Every claim list in this class is dropped when null, so a return with
                        /// only one kind of claim writes just that key; an empty list is still
                        /// written as [].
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
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                        /// <summary>
                        /// TotDeductClaim is not summed from the lists above; the caller must keep
                        /// it in step with the AmtDeducted values in them.
                        /// </summary>
                        public long TotDeductClaim { get; set; }
                        public string DeductPAN { get; set; }
                        /// <summary>
                        /// Drops DeductPAN from the output when it is null or "", so an unset value
                        /// never appears as an empty string.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            if (string.IsNullOrEmpty(DeductPAN)) return false; else return true;
                        }
                        /// <summary>
                        /// Claim rows of this shape have no ShouldSerialize methods, so empty date
                        /// strings are written as "" rather than omitted.
                        /// </summary>
                        public class DeducClaimDtlsUs54Json
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public string DepositDate { get; set; }
                            /// <summary>
                            /// The test is written the other way round from the earlier methods but
                            /// gives the same result: true only for a non-empty string.
                            /// </summary>
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!string.IsNullOrEmpty(DepositDate)) return true; else return false;
                            }
                            public string AccountNo { get; set; }
                            /// <summary>
                            /// A null or empty AccountNo is omitted, so a row without a deposit can
                            /// leave all three deposit fields out.
                            /// </summary>
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo)) return true; else return false;
                            }
                            public string IFSC { get; set; }
                            /// <summary>
                            /// IFSC follows the same rule as DepositDate and AccountNo, so each of
                            /// the three is dropped on its own when empty.
                            /// </summary>
                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC)) return true; else return false;
                            }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Same deposit rule as the 54B rows, but AmtDeducted sits before the
                        /// deposit fields and the first date is DateofAcquisition.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {
                            public string DateofAcquisition { get; set; }
                            public long CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                            public string DepositDate { get; set; }
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!string.IsNullOrEmpty(DepositDate)) return true; else return false;
                            }
                            public string AccountNo { get; set; }
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo)) return true; else return false;
                            }
                            public string IFSC { get; set; }
                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC)) return true; else return false;
                            }
                        }
                        /// <summary>
                        /// This row and DeducClaimDtlsUs115FJson have the same four fields but are
                        /// separate types, so they cannot be used in each other's list.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        public class DeducClaimDtlsUs54FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Shares its field set with DeducClaimDtlsUs54GAJson; the deposit fields
                        /// are omitted when null or empty, while the other dates are always
                        /// written.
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
                                if (!string.IsNullOrEmpty(DepositDate)) return true; else return false;
                            }
                            public string AccountNo { get; set; }
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo)) return true; else return false;
                            }
                            public string IFSC { get; set; }
                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC)) return true; else return false;
                            }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Same fields and omission rules as DeducClaimDtlsUs54GJson, kept as a
                        /// separate type for its own list.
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
                                if (!string.IsNullOrEmpty(DepositDate)) return true; else return false;
                            }
                            public string AccountNo { get; set; }
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo)) return true; else return false;
                            }
                            public string IFSC { get; set; }
                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC)) return true; else return false;
                            }
                            public long AmtDeducted { get; set; }
                        }
                        public partial class DeducClaimDtlsUs115FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                    }
                }
            }
        }
    }
}
