/*
 * Declares plain property classes that Newtonsoft.Json maps to and from the capital-gains part of
 * a nested tax-return JSON document. They cover short-term and long-term gain blocks, per-sale
 * detail records, cost deductions, exemption lists and deduction-claim lists. No value is computed
 * here: every total, balance and gain is carried exactly as the caller sets it or as the JSON
 * supplies it. Object and list properties marked NullValueHandling.Ignore drop out of the output
 * when null. Long amounts cannot be null, so under default settings an unset amount is written as
 * 0. The land-and-building detail records also hide their date strings when null or empty, through
 * ShouldSerialize methods that the serializer finds by name.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGJSon
            {
                /// <summary>
                /// When null, the key is left out of the written JSON. When the key is absent or
                /// null on reading, the property keeps its prior value, which is null by default,
                /// so readers must null-check it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Groups the claim-detail lists for four sections. Each list is independent and
                /// may be null. A null list is omitted from output, but an empty list is still
                /// written as [].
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
                    /// Held as supplied: nothing here adds up the AmtDeducted values of the lists,
                    /// so the caller must keep it consistent with them. Written as 0 when unset.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// Same fields and JSON shape as the ITRJSon-level Deducclaimdtlsus54d class,
                    /// but a separate nested type, so an instance of one cannot be assigned where
                    /// the other is expected.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        /// <summary>
                        /// Dates here are plain strings with no ShouldSerialize guard. A null date
                        /// follows the serializer's own null handling, and no date format is
                        /// checked.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Unlike the other three detail shapes, it records an invested amount and an
                    /// investment date instead of a cost of new asset and a deposit.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Field-for-field identical to DeducClaimDtlsUs54GJson. It is still its own
                    /// type, so each list stays typed to its own section.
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
            /// Short-term gain block. Each nested source object or list is optional and dropped
            /// when null. The string flag follows the serializer's default null handling, and the
            /// long amounts are written even when 0.
            /// </summary>
            public class ShortTermCapGainJSon
            {
                /// <summary>
                /// Binds to the nested ShortTermCapGainJSon.SaleofLandBuildJson, not to the
                /// long-term class of the same name. Short-term land sales therefore carry no
                /// indexation or improvement-list fields.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }
                /// <summary>
                /// A list, so several entries can be sent, each tagged with its own MFSectionCode.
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
                /// Free-form string. Nothing here restricts its values or ties it to whether
                /// UnutilizedCg is set.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                public long AmtDeemedStcg { get; set; }
                public long TotalAmtDeemedStcg { get; set; }
                /// <summary>
                /// The three rate-split figures that follow sit beside this one with no check here
                /// that they add up to it.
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
                /// Stored, not derived: nothing in this class sums the source blocks into this
                /// total, so a stale value is serialized unchanged.
                /// </summary>
                public long TotalSTCG { get; set; }

                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }

                    /// <summary>
                    /// DeductSec48 here binds to ITRJSon.DeductSec48JSon. The NRI and asset blocks
                    /// below each use their own numbered deduction class with the same four fields.
                    /// </summary>
                    public class EquityMFonSTTDtlsJSon
                    {
                        public long FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        /// <summary>
                        /// BalanceCG, the loss figure and CapgainonAssets are all stored as given,
                        /// with no arithmetic linking them to FullConsideration or the deduction.
                        /// </summary>
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }

                    /// <summary>
                    /// One land-or-building sale record. The two date properties are guarded by
                    /// ShouldSerialize methods; the amounts are not.
                    /// </summary>
                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls this by naming convention, ShouldSerialize plus
                        /// the property name, before writing DateofPurchase, and drops the key when
                        /// it returns false. For example, null and "" both vanish, while " " (a
                        /// single space) is not empty and is written. Renaming the property without
                        /// renaming this method silently disables the guard.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(this.DateofPurchase)) return false; else return true;
                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Same rule for the sale date, applied independently. With DateofPurchase
                        /// set and DateofSale null, the output has the purchase key but no
                        /// DateofSale key. The guard affects writing only; reading still accepts
                        /// either key.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(this.DateofSale)) return false; else return true;
                        }
                        /// <summary>
                        /// Amount fields have no guard. A record with only FullConsideration set to
                        /// 500000 serializes every other amount here as 0, while the unset dates
                        /// disappear.
                        /// </summary>
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        public long ExpOnTrans { get; set; }
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }
                /// <summary>
                /// Unlike Slumpsaleinltcg, this short-term form has no SlumpBalance or
                /// DeductionUnderSec54 field.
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
            /// TotalDedn is stored independently: nothing adds AquisitCost, ImproveCost and
            /// ExpOnTrans into it. Deductsec481 to Deductsec486 repeat these four fields as
            /// separate types, so the JSON matches but the C# types are not interchangeable.
            /// </summary>
            public class DeductSec48JSon
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Two amounts, both written even when 0, with no nested objects.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public long NRItaxSTTPaid { get; set; }
                public long NRItaxSTTNotPaid { get; set; }
            }
            /// <summary>
            /// Carries the four unquoted-share consideration fields also found in
            /// SaleOnOtherAssetsJSon and SaleofAssetNAJSon, but its DeductSec48 is typed
            /// Deductsec481. Deduction objects therefore cannot be moved between these blocks
            /// without copying the fields.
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
            /// Field-for-field the same as DeductSec48JSon. It is referenced by
            /// NRISecur115ADJSon.DeductSec48.
            /// </summary>
            public class Deductsec481
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Adds DeemedSTCGDeprAsset and an exemption block typed Exemptionordednus541, which is
            /// a list of section-code and amount pairs plus a grand total.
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
            /// ExemptionGrandTotal is stored apart from the list, and nothing sums the
            /// ExemptionAmount values into it. Two entries of 30000 and 20000 with no total set
            /// still serialize ExemptionGrandTotal as 0, and the total is written even when the
            /// list is null and omitted.
            /// </summary>
            public class Exemptionordednus541
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// Free-form string. No check ties it to a known set of section codes or
                    /// prevents the same code appearing twice.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// Long-term gain block, parallel to the short-term one. Each source object is optional
            /// and dropped when null, while the flag and amount fields are always present in the
            /// class. None of the totals are computed here.
            /// </summary>
            public class LongTermCapGainJSon
            {
                /// <summary>
                /// Binds to the nested LongTermCapGainJSon.SaleofLandBuildJson declared below,
                /// which shadows the short-term class of the same simple name inside this class.
                /// Its records add CostOfImprovements and AquisitCostIndex.
                /// </summary>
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
                /// Free-form string, independent of whether UnutilizedCg is set.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                public long AmtDeemedLtcg { get; set; }
                public long TotalAmtDeemedLtcg { get; set; }
                /// <summary>
                /// Four pass-through figures are stored side by side. Nothing checks that the three
                /// split amounts relate to PassThrIncNatureLTCG.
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
                /// Stored as supplied: not summed from the source blocks.
                /// </summary>
                public long TotalLTCG { get; set; }

                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    /// <summary>
                    /// Long-term sale record. It repeats the short-term date guards and adds an
                    /// improvement list and an indexed acquisition cost.
                    /// </summary>
                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Same naming-convention guard as in the short-term record: null or ""
                        /// drops the DateofPurchase key on writing.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(this.DateofPurchase)) return false; else return true;
                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Guards DateofSale the same way, independently of the purchase date.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(this.DateofSale)) return false; else return true;
                        }
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        /// <summary>
                        /// Unlike the object properties around it, this has no
                        /// NullValueHandling.Ignore attribute. A null therefore follows the
                        /// serializer's setting and, under the default, is written as an explicit
                        /// null instead of being dropped.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }
                        /// <summary>
                        /// Stored as given; no indexation is computed from the improvement entries
                        /// or any cost field.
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
                        /// Wraps the improvement entries in a list that is omitted when null and
                        /// written as [] when empty.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// int rather than long like the amounts, so a JSON number above
                                /// 2,147,483,647 cannot be read into it. Nothing here keeps the
                                /// serial numbers unique or ordered.
                                /// </summary>
                                public int slno { get; set; }
                                public long ImproveCost { get; set; }
                                /// <summary>
                                /// No ShouldSerialize guard, unlike the sale dates. An empty string
                                /// is written as "", and a null follows the serializer's null
                                /// handling.
                                /// </summary>
                                public string ImproveDate { get; set; }
                                /// <summary>
                                /// Stored per entry; nothing combines ImproveCost with this index.
                                /// </summary>
                                public long CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }
            }
            /// <summary>
            /// Holds only a grand total, with no detail list, unlike Exemptionordednus541.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public long ExemptionGrandTotal { get; set; }
            }
            /// <summary>
            /// Long-term slump sale. It adds SlumpBalance and DeductionUnderSec54 to the short-term
            /// fields, all stored as supplied.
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
            /// Ends at BalanceCG with no CapgainonAssets field, unlike the equity and other-asset
            /// blocks.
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
            /// One section code and a single optional detail object, not a list, so only one
            /// proviso entry fits in this block.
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
            /// A single gain figure with no per-sale detail records.
            /// </summary>
            public class Saleofequityshareus112a
            {
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Only a balance figure, always written, with no deduction or consideration fields.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public long BalanceCG { get; set; }
            }
            /// <summary>
            /// Each list entry carries its own SectionCode, so several sections can appear in one
            /// block. A null list is omitted.
            /// </summary>
            public class NRIOnSec112and115JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Nrionsec112and115dtlsJson> NRIOnSec112and115Dtls { get; set; }

                public class Nrionsec112and115dtlsJson
                {
                    public string SectionCode { get; set; }
                    public long FullValueConsdRecvUnqshr { get; set; }
                    public long FairMrktValueUnqshr { get; set; }
                    public long FullValueConsdSec50CA { get; set; }
                    public long FullValueConsdOthUnqshr { get; set; }
                    public long FullConsideration { get; set; }
                    /// <summary>
                    /// Typed Deductsec485, separate from the other numbered deduction classes with
                    /// the same fields.
                    /// </summary>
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
            /// <summary>
            /// A single gain figure, mirroring Saleofequityshareus112a as a separate type.
            /// </summary>
            public class NRISaleOfEquityShareUs112AJSon
            {
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Same fields as SaleOnOtherAssetsJSon minus DeemedSTCGDeprAsset. Its exemption
            /// property uses ExemptionOrDednUs54JSon rather than Exemptionordednus541, and the two
            /// are different types.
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
            /// Same fields and JSON shape as DeducClaimInfoJSon.DeducClaimDtlsUs54DJson. The lists
            /// in DeducClaimInfoJSon are typed with the nested classes, not with this one.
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
            /// Matches the nested 54EC detail class field for field, but is a distinct type.
            /// </summary>
            public class Deducclaimdtlsus54ec
            {
                public string DateofTransfer { get; set; }
                public long AmtInvested { get; set; }
                public string DateofInvestment { get; set; }
                public long AmtDeducted { get; set; }
            }
            /// <summary>
            /// Matches the nested 54G detail class field for field, but is a distinct type.
            /// </summary>
            public class Deducclaimdtlsus54g
            {
                public string DateofTransfer { get; set; }
                public long CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }
                public long AmtDeducted { get; set; }
            }
            /// <summary>
            /// Matches the nested 54GA detail class field for field, but is a distinct type.
            /// </summary>
            public class Deducclaimdtlsus54ga
            {
                public string DateofTransfer { get; set; }
                public long CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }
                public long AmtDeducted { get; set; }
            }
            public partial class CurrYrLossesJSon
            {
                /// <summary>
                /// Each set-off bucket below is an independent optional object. It is omitted from
                /// output when null, and stays null on reading when its key is absent.
                /// </summary>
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
                /// <summary>
                /// Handled like the other buckets: no link is enforced between it and the
                /// short-term buckets above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg10per InLtcg10Per { get; set; }
            }
        }
    }
}
