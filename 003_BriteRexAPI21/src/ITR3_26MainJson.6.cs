/*
 * Declares the nested data classes that Newtonsoft.Json maps to and from the ScheduleCGFor23JSon
 * branch of an ITR3_26MainJson document: the ShortTermCapGainFor23JSon and LongTermCapGain23Json
 * groups and the DeducClaimInfoJson deduction claims. The classes hold only auto-properties and do
 * no arithmetic. Data enters by deserialization or by direct assignment and leaves by
 * serialization, so every total must already be filled in by the caller. Amounts are long, dates
 * and codes are plain strings, and object or list properties hold instances of other ...Json
 * classes. Output is trimmed in two ways: NullValueHandling.Ignore drops null objects and lists,
 * and public ShouldSerialize methods drop null or empty strings.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// No attribute here, and a long can never be null, so this amount is written
                    /// even when it is zero, unless the serializer settings skip default values.
                    /// </summary>
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// The attribute overrides any serializer-wide null setting for this property
                    /// only: a null NRICgDTAA is left out of the JSON, and an absent key leaves the
                    /// property null after deserialization.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    /// <summary>
                    /// This DTAA pair is stored as given by the caller; nothing in these classes
                    /// checks that the two amounts agree with any detail rows.
                    /// </summary>
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// Inside this class the type name resolves to the nested
                    /// ShortTermCapGainFor23JSon.CapitalLossBuyBackSharesJson declared below, the
                    /// one with a detail list, not the total-only class of the same name under
                    /// LongTermCapGain23Json.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// The total is a stored field and not a computed one, so it stays stale if the
                    /// parts are changed after it was set.
                    /// </summary>
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// Buy-back loss block for the short-term group. It pairs a total with per-rate
                    /// rows, while the long-term class of the same name carries only the total.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        /// <summary>
                        /// There is no null-ignore attribute on the list, so a null list follows
                        /// the serializer's null setting, and an empty list is written as [].
                        /// Setting two rows produces an array of two objects, in list order.
                        /// </summary>
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                        public class CapitalLossBuyBackSharesDtlsJson
                        {
                            /// <summary>
                            /// The rate is kept as a string and is never parsed here, so whatever
                            /// text is assigned is written unchanged.
                            /// </summary>
                            public string Rate { get; set; }
                            public long Amount { get; set; }
                        }
                    }

                    /// <summary>
                    /// Slump-sale figures for the short-term side. Its key set is like the
                    /// long-term SlumpSaleInLtcgJSon, but it has no SlumpBalance and no
                    /// ExemptionOrDednUs54.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Holds two amounts, split by whether STT was paid, with nothing else
                    /// attached.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }

                    /// <summary>
                    /// Shares the consideration, DeductSec48, BalanceCG and loss fields with
                    /// SaleOnOtherAssetsJson below, but has neither its DeemedStcgOnAssets nor its
                    /// ExemptionOrDednUs54.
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
                        /// <summary>
                        /// Like every long in these classes, this loss figure accepts any sign; no
                        /// range is enforced on it.
                        /// </summary>
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Same first fields as NRISecur115ADJson, plus DeemedStcgOnAssets and an
                    /// ExemptionOrDednUs54 object. The two classes therefore produce different JSON
                    /// key sets.
                    /// </summary>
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
                        public long DeemedStcgOnAssets { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Pairs a section code string with an optional details object. Only the
                    /// details are dropped when null; the code is always emitted, as null or text.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        public string MFSectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                    }

                    /// <summary>
                    /// Short-term land and building sale block. It is distinct from
                    /// LongTermCapGain23Json.SaleofLandBuildJson, which adds totals, indexation
                    /// fields and cost-of-improvement rows.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// A null list is omitted from the output. An empty list is not null, so it
                        /// is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildStcgTypeJson
                        {
                            /// <summary>
                            /// Both dates are raw strings with no format check or parsing, so their
                            /// text must already be in the form the consumer of the JSON expects.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn, Balance and CapgainonAssets are stored values; the class
                            /// does not derive them from the cost fields above.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Long-term group of the schedule. Its properties refer to the classes nested
                /// inside it, so each name such as SaleofLandBuildJson or
                /// CapitalLossBuyBackSharesJson resolves to this class's own version first.
                /// </summary>
                public class LongTermCapGain23Json
                {
                    /// <summary>
                    /// This resolves to LongTermCapGain23Json.SaleofLandBuildJson further down. A
                    /// null value drops the whole key from the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    /// <summary>
                    /// This is the wrapper holding SlumpSaleInLtcgJSon, not the _BE variant, so the
                    /// serialized inner key is CapgainonAssets.
                    /// </summary>
                    public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
                    /// <summary>
                    /// Each list entry is a Proviso112ApplicableJson, which pairs a section code
                    /// with a details object. A null list is omitted, and an empty one is written
                    /// as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                    /// <summary>
                    /// This flag is kept as a string with no attribute and no ShouldSerialize
                    /// method, so it is emitted even when empty. The UnutilizedCg object below is
                    /// dropped only when null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    /// <summary>
                    /// This and the next pass-through amount are separate keys. The digits and
                    /// underscore in their names are part of the key the serializer writes.
                    /// </summary>
                    public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                    public long PassThrIncNatureLTCG12_5Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// Resolves to the total-only
                    /// LongTermCapGain23Json.CapitalLossBuyBackSharesJson, so no per-rate rows can
                    /// be written on this side.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// This is a stored total; changing the parts does not update it.
                    /// </summary>
                    public long TotalLTCG { get; set; }

                    /// <summary>
                    /// A wrapper that adds one level of nesting, so the slump-sale fields appear
                    /// under SlumpSaleInLtcgDtls.SlumpSaleInLtcg in the JSON.
                    /// </summary>
                    public class SlumpSaleInLtcgDtlsJson
                    {
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                    }

                    /// <summary>
                    /// Another single-member wrapper, which nests SaleofAssetNA one level below
                    /// SaleofAssetNADtls.
                    /// </summary>
                    public class SaleofAssetNADtlsJson
                    {
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    }

                    /// <summary>
                    /// Total-only buy-back loss block for the long-term side. Deserializing a JSON
                    /// object that carries a details array into it leaves that array out, under
                    /// default settings.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                    }

                    /// <summary>
                    /// Same fields as SlumpSaleInLtcgJSon except that the last key is
                    /// CapgainonAssets_BE. JSON written from one class therefore does not fill that
                    /// field when read into the other.
                    /// </summary>
                    public class SlumpSaleInLtcg_BEJSon
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets_BE { get; set; }
                    }

                    public class SlumpSaleInLtcgJSon
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Carries DeductionUs54F, but no ExemptionOrDednUs54 object, and no split of
                    /// the consideration into its parts.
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
                    /// Each entry keys a details block by Proviso112SectionCode. Nothing here
                    /// checks the code or rejects duplicates, so two entries with the same code are
                    /// both kept and both written.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                    }

                    /// <summary>
                    /// Same field set as SaleofBondsDebntrJson, so the two produce identical JSON
                    /// shapes.
                    /// </summary>
                    public class Proviso112ApplicabledtlsJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Extended form of Proviso112ApplicabledtlsJson. It adds the ForExcess
                    /// balances and the tax amounts, and it uses its own nested
                    /// DeductSec48_1121_BEJson, so its DeductSec48 key contains TotalDednForExcess.
                    /// </summary>
                    public class Proviso112Applicabledtls_BEJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48_1121_BEJson DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long BalanceCGForExcess { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                        public long CapgainonAssetsForExcess { get; set; }
                        public long Tax_S1121_20 { get; set; }
                        public long Tax_S1121P_10 { get; set; }
                        public long ExcessTax { get; set; }

                        /// <summary>
                        /// Holds both indexed and plain cost figures side by side, plus two
                        /// deduction totals, one of them for the excess computation. None of them
                        /// is computed from the others.
                        /// </summary>
                        public class DeductSec48_1121_BEJson
                        {
                            public long AquisitCostIndexed { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCostIndexed { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long TotalDednForExcess { get; set; }
                        }
                    }

                    /// <summary>
                    /// Has the same three fields as NRISaleOfEquityShareUs112AJson below, so the
                    /// two classes serialize to the same shape.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Three amounts with no consideration breakdown; this class does not use
                    /// DeductSec48Json.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }
                    }

                    /// <summary>
                    /// Wrapper for a list of section-coded NRI rows. A null list is omitted, and an
                    /// empty list is written as [].
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        public class NRIOnSec112and115DtlsJson
                        {
                            /// <summary>
                            /// SectionCode is a free string, so several rows may carry the same
                            /// code and all of them are written.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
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
                    /// Three amounts for the foreign-asset sale. BalonSpeciAsset is stored as
                    /// given, not derived from the other two.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long BalonSpeciAsset { get; set; }
                    }

                    /// <summary>
                    /// Identical member list to SaleofAssetNA_BEJson below. It is the one reached
                    /// through SaleofAssetNADtlsJson.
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
                    /// Has the same property names and types as SaleofAssetNAJson, so JSON written
                    /// from either class can be read into the other without losing fields.
                    /// </summary>
                    public class SaleofAssetNA_BEJson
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
                    /// Long-term land and building block. Besides the detail rows it carries two
                    /// totals that the caller must keep consistent with the rows. Under default
                    /// settings, a null row list serializes as just the two totals.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// A null row list is omitted, so the object can still carry its two totals
                        /// with no detail array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public long TotalLTCGImmblPrprty { get; set; }
                        public long TotalExcessTax { get; set; }

                        /// <summary>
                        /// One property sale, with paired ...ForEiB and _1ea fields beside the
                        /// plain ones and three tax amounts. All of them are independent stored
                        /// values.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            /// <summary>
                            /// AquisitCostIndex sits next to AquisitCost as a separate field; the
                            /// class performs no indexation.
                            /// </summary>
                            public long AquisitCostIndex { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long TotalDednForEiB { get; set; }
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long Balance { get; set; }
                            public long BalanceForEiB { get; set; }
                            /// <summary>
                            /// Unlike the short-term row, this exemption object carries the
                            /// null-ignore attribute. A row without it simply lacks the key in the
                            /// output.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            public long CapgainonAssets_1ea { get; set; }
                            public long TaxSec1121aiiB { get; set; }
                            public long TaxSec1121a { get; set; }
                            public long ExcessAmtSec1121a { get; set; }
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            /// <summary>
                            /// Groups the improvement rows with two totals. TotalImprovecost and
                            /// TotalindexImprovecost are not summed from the rows here.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// A null list drops the key, while the two totals are still
                                /// written.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public long TotalImprovecost { get; set; }
                                public long TotalindexImprovecost { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// The row number is an int, while every amount in these
                                    /// classes is a long. Its sequence or uniqueness is not
                                    /// checked.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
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
                    /// Each deduction list carries its own null-ignore attribute, so unused
                    /// sections can be left null and disappear from the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    /// <summary>
                    /// Uses the same row type as DeducClaimDtlsUs54 above, so 54 and 54F rows share
                    /// one JSON shape, including its ShouldSerialize rules.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    /// <summary>
                    /// This list and DeducClaimDtlsUs54GA share the row type DeducClaimDtls54GJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// The total is stored, not summed from the lists above, and it is written even
                    /// when zero.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    public string DeductPAN { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize plus the
                    /// property name before writing that property. Returning false for both null
                    /// and "" means an empty DeductPAN, which NullValueHandling alone would still
                    /// write as "", is left out.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        if (string.IsNullOrEmpty(DeductPAN))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Row type shared by the 54 and 54F lists. Its three ShouldSerialize methods
                    /// each guard only their own property, so an empty DepositDate drops that key
                    /// while AccountNo and IFSC are decided on their own.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// For example, DepositDate = "" gives false, and the key is omitted. Any
                        /// non-empty text, even a single space, returns true and is written.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Same rule as DepositDate: null or "" leaves AccountNo out of the JSON,
                        /// and any other text is written unchanged.
                        /// </summary>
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
                        /// <summary>
                        /// AmtDeducted is a long with no guard, so it is always emitted, including
                        /// a zero.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Follows the same omission rules as DeducClaimDtls54n54FJson, but holds
                    /// CostofNewAgriLand in place of CostofNewResHouse.
                    /// </summary>
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Checked only during serialization; when deserializing, the property is
                        /// set from whatever the JSON contains.
                        /// </summary>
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
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same pattern again, except that the first date is DateofAcquisition, not
                    /// DateofTransfer, and the cost field is CostofNewLandBuilding.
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
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Row type for the 54EC list. It has no bank fields and no ShouldSerialize
                    /// methods, so its string dates are written even when null or empty, subject to
                    /// the serializer's null setting.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    public partial class DeducClaimDtlsUs54FJson
                    {
                        /// <summary>
                        /// This class declares the same first fields as DeducClaimDtls54n54FJson
                        /// but no ShouldSerialize methods, so an empty DepositDate here is written
                        /// rather than omitted.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                    }
                }
            }
        }
    }
}
