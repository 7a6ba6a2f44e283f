/*
 * Defines the nested data classes that Newtonsoft.Json maps to and from one JSON document,
 * covering the DeductionUs35 group and the ScheduleCG tree with its short-term and long-term
 * branches. Nesting of classes mirrors nesting of JSON objects, and under default settings each
 * property name becomes its JSON key unchanged. Object and list members marked
 * NullValueHandling.Ignore are left out of the output when null, while Int64 members are always
 * written and are 0 when unset. The land-and-building rows drop their two date strings when null
 * or empty through ShouldSerialize methods. No member computes or checks a value, so every total
 * and balance holds whatever the caller assigned.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class DeductionUs35JSon
            {
                /// <summary>
                /// Each reference-typed member here carries NullValueHandling.Ignore, so a section
                /// left null is omitted from the output instead of being written as null. On
                /// reading, an absent key leaves the property null, so callers must null-check it
                /// before reaching into DeductUs35.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2ABJSon Section35_2AB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCCJSon Section35_CCC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCDJSon Section35_CCD { get; set; }
                /// <summary>
                /// TotUs35 has the same one-member wrapper shape as the individual sections, and
                /// nothing here adds the sections up, so it holds only what the caller assigns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }
            /// <summary>
            /// Wraps a single DeductUs35 object, which adds one level of nesting to the JSON. With
            /// the inner values unset, the output is
            /// {"DeductUs35":{"AmtDebPL":0,"AmtUs35Allowable":0,"ExcessAmtOverDebPL":0}}. The same
            /// shape repeats in each Section35 wrapper below, but as separate types.
            /// </summary>
            public class Section35_1_iJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Shared inner record for every Section35 wrapper and TotUs35JSon, so a change to its
            /// members alters the JSON of all of them at once.
            /// </summary>
            public class DeductUs35JSon
            {
                /// <summary>
                /// These are Int64 value types: they are always serialized, are 0 when never set,
                /// and stay 0 when the key is absent on read. ExcessAmtOverDebPL is not derived
                /// from the other two; the caller supplies it.
                /// </summary>
                public Int64 AmtDebPL { get; set; }
                public Int64 AmtUs35Allowable { get; set; }
                public Int64 ExcessAmtOverDebPL { get; set; }
            }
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
            /// <summary>
            /// Root of this tree. The short-term and long-term branches, deduction claims,
            /// current-year losses and accrual details hang off it as optional objects, while the
            /// three Int64 totals are always present in the output.
            /// </summary>
            public class ScheduleCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }
                /// <summary>
                /// SumOfCGIncm, IncmFromVDATrnsf and IncChargeableHeadCapGain are stored values,
                /// not computed from the branches. For example, TotalSTCG = 100 and TotalLTCG = 50
                /// do not make SumOfCGIncm 150 here.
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
                /// Nested inside ScheduleCGJSon, so outside code must name it
                /// ScheduleCGJSon.DeducClaimInfoJSon. Each of its four lists serializes as a JSON
                /// array of detail rows.
                /// </summary>
                public class DeducClaimInfoJSon
                {
                    /// <summary>
                    /// Ignore only affects null: a null list is omitted, but an empty list is still
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                    /// <summary>
                    /// TotDeductClaim is independent of the lists above; nothing here sums
                    /// AmtDeducted across their rows.
                    /// </summary>
                    public Int64 TotDeductClaim { get; set; }
                    public class DeducClaimDtlsUs54DJson
                    {
                        /// <summary>
                        /// Dates in these rows are plain strings with no parsing, format check or
                        /// ShouldSerialize method. An empty date is written as "", and a null one
                        /// follows the serializer's NullValueHandling setting.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public Int64 CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// The 54G and 54GA row types have identical members but are separate types, so
                    /// their JSON shapes can diverge without affecting each other.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                }
            }
            public class ShortTermCapGainJSon
            {
                /// <summary>
                /// SaleofLandBuild here resolves to the SaleofLandBuildJson nested in
                /// ShortTermCapGainJSon, not the same-named class inside LongTermCapGainJSon.
                /// Short-term rows therefore have no CostOfImprovements or AquisitCostIndex.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }
                /// <summary>
                /// Each entry pairs an MFSectionCode with its own detail object. Repeated codes are
                /// not prevented, and a null list is omitted while an empty one is written as [].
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
                /// A free string with no attribute or check, so any value, including an empty one,
                /// is passed through as is.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                public Int64 AmtDeemedStcg { get; set; }
                public Int64 TotalAmtDeemedStcg { get; set; }
                /// <summary>
                /// The pass-through amounts are stored side by side; nothing checks that the 15Per,
                /// 30Per and AppRate amounts add up to PassThrIncNatureSTCG.
                /// </summary>
                public Int64 PassThrIncNatureSTCG { get; set; }
                public Int64 PassThrIncNatureSTCG15Per { get; set; }
                public Int64 PassThrIncNatureSTCG30Per { get; set; }
                public Int64 PassThrIncNatureSTCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                public Int64 TotalAmtNotTaxUsDTAAStcg { get; set; }
                public Int64 TotalAmtTaxUsDTAAStcg { get; set; }
                /// <summary>
                /// TotalSTCG is a plain stored value, not derived from any sub-object above.
                /// </summary>
                public Int64 TotalSTCG { get; set; }
                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }
                    /// <summary>
                    /// DeductSec48 here reuses DeductSec48JSon, while NRISecur115ADJSon and
                    /// SaleOnOtherAssetsJSon each back the same key with a look-alike type of their
                    /// own.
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
                /// <summary>
                /// Short-term land-and-building container; each list entry is one sale row.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a public bool ShouldSerializeX method by naming
                        /// convention before writing property X. Here a null or empty
                        /// DateofPurchase returns false and the key is left out, so DateofPurchase
                        /// = "" produces no "DateofPurchase" key, while any non-empty text is
                        /// written. The method has no effect on reading.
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
                        /// Same rule for DateofSale. IsNullOrEmpty treats whitespace as content, so
                        /// a value of " " is still written.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (String.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// TotalDedn and Balance are not computed from AquisitCost, ImproveCost and
                        /// ExpOnTrans, nor is FullConsideration50C compared with the other two
                        /// values. The caller must keep them consistent.
                        /// </summary>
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
                /// Flat record of five always-written Int64 values. Unlike Slumpsaleinltcg, it has
                /// no balance or deduction members.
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
            /// Four-field deduction record. The same shape exists again as Deductsec481 through
            /// Deductsec484, each a separate type, so editing one leaves the JSON of the others
            /// unchanged.
            /// </summary>
            public class DeductSec48JSon
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }
            /// <summary>
            /// Two always-present Int64 values with no nested objects, so an instance always
            /// serializes with both keys, each 0 when unset.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public Int64 NRItaxSTTPaid { get; set; }
                public Int64 NRItaxSTTNotPaid { get; set; }
            }
            /// <summary>
            /// Shares its member list with SaleOnOtherAssetsJSon, which adds DeemedSTCGDeprAsset
            /// and ExemptionOrDednUs54. Each keeps its deduction detail in a type of its own.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                public Int64 FullConsideration { get; set; }
                /// <summary>
                /// The C# type name does not reach the JSON; the key is the property name
                /// DeductSec48, so these objects look the same on the wire whichever class backs
                /// them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            public class Deductsec481
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }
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
                /// <summary>
                /// Uses Exemptionordednus541, while the land-and-building rows use
                /// ExemptionOrDednUs54JSon; both serialize under the key ExemptionOrDednUs54.
                /// </summary>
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
            /// Holds a list of code-and-amount rows plus ExemptionGrandTotal, which is stored, not
            /// summed. Rows of 30 and 20 leave ExemptionGrandTotal at whatever was assigned rather
            /// than 50.
            /// </summary>
            public class Exemptionordednus541
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public Int64 ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// ExemptionSecCode is an unchecked string, and repeated codes across rows are
                    /// not merged.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public Int64 ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// Long-term branch with more sale categories than the short-term one. Every object
            /// member is optional and omitted when null, while the Int64 amounts are always
            /// written.
            /// </summary>
            public class LongTermCapGainJSon
            {
                /// <summary>
                /// This SaleofLandBuild resolves to the SaleofLandBuildJson nested inside
                /// LongTermCapGainJSon, declared below, so its rows carry CostOfImprovements and
                /// AquisitCostIndex.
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
                /// Like the short-term flag, this is an unchecked string written whatever it holds.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                public Int64 AmtDeemedLtcg { get; set; }
                public Int64 TotalAmtDeemedLtcg { get; set; }
                public Int64 PassThrIncNatureLTCG { get; set; }
                /// <summary>
                /// The Us112A, 10Per and 20Per pass-through amounts are not checked against
                /// PassThrIncNatureLTCG.
                /// </summary>
                public Int64 PassThrIncNatureLTCGUs112A { get; set; }
                public Int64 PassThrIncNatureLTCG10Per { get; set; }
                public Int64 PassThrIncNatureLTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }
                public Int64 TotalAmtTaxUsDTAALtcg { get; set; }
                /// <summary>
                /// TotalLTCG is stored, not derived from the categories above.
                /// </summary>
                public Int64 TotalLTCG { get; set; }
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    /// <summary>
                    /// Differs from the short-term row only by CostOfImprovements and
                    /// AquisitCostIndex; the date rules below behave the same.
                    /// </summary>
                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Omits DateofPurchase from the output when it is null or empty.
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
                        /// Omits DateofSale from the output when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (String.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCost { get; set; }
                        /// <summary>
                        /// Unlike its siblings, CostOfImprovements has no NullValueHandling
                        /// attribute, so a null value follows the serializer's setting. With
                        /// default settings it is written as "CostOfImprovements": null.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }
                        /// <summary>
                        /// AquisitCostIndex is not calculated from AquisitCost, and the row's
                        /// ImproveCost is not summed from the CostOfImprovementsDtls entries; the
                        /// caller sets both.
                        /// </summary>
                        public Int64 AquisitCostIndex { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        public Int64 TotalDedn { get; set; }
                        public Int64 Balance { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is written with its lowercase name. Nothing assigns or
                                /// checks the sequence, so gaps or repeats pass through.
                                /// </summary>
                                public int slno { get; set; }
                                public Int64 ImproveCost { get; set; }
                                /// <summary>
                                /// ImproveDate has no ShouldSerialize guard, so an empty date is
                                /// written as "".
                                /// </summary>
                                public string ImproveDate { get; set; }
                                /// <summary>
                                /// CostOfImpIndex is stored as given, not derived from ImproveCost
                                /// or ImproveDate.
                                /// </summary>
                                public Int64 CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }
            }
            /// <summary>
            /// Holds only a grand total with no detail list, unlike Exemptionordednus541.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public Int64 ExemptionGrandTotal { get; set; }
            }
            /// <summary>
            /// Adds SlumpBalance and DeductionUnderSec54 over the short-term slump-sale record.
            /// CapgainonAssets is not derived from them.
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
            /// BalanceCG is stored, not computed as FullConsideration minus TotalDedn. Values of
            /// 1000 and 400 do not yield 600 on their own.
            /// </summary>
            public class Saleofbondsdebntr
            {
                public Int64 FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                //Bond Debenture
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
            /// The section code is a plain string without the Ignore attribute, so its key is
            /// written whether or not the detail object is present.
            /// </summary>
            public class Proviso112applicable
            {
                public string Proviso112SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112applicabledtls Proviso112Applicabledtls { get; set; }
            }
            /// <summary>
            /// As with the bond record, BalanceCG is not derived from FullConsideration or the
            /// Deductsec484 values.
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
            /// Single-value wrapper that serializes as {"CapgainonAssets":n}, with n = 0 when
            /// unset.
            /// </summary>
            public class Saleofequityshareus112a
            {
                public Int64 CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Single-value wrapper that always serializes as {"BalanceCG":n}, with 0 when unset.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public Int64 BalanceCG { get; set; }
            }
        }
    }
}
