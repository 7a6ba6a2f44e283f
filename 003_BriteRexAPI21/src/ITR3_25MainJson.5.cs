/*
 * Nested classes that Newtonsoft.Json maps to and from the capital-gains part of a return
 * document. Each class is a JSON object and each property becomes a key with exactly its C# name,
 * so the nesting follows the JSON tree from ITRJSon down to single sale rows. Apart from one
 * conditional-serialization hook the classes hold no logic, so totals, splits and balances are
 * stored as given and never checked against each other. Properties marked NullValueHandling.Ignore
 * are left out of the output when null, unmarked reference properties are written as JSON null,
 * and every Int64 is written even when it is 0.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
public partial class ITR3_25MainJson
{
    public partial class ITRJSon
    {
        public partial class ScheduleCGFor23JSon
        {
            public partial class ShortTermCapGainFor23JSon
            {
                /// <summary>
                /// This SaleofLandBuildJson is a different type from the class of the same name
                /// inside LongTermCapGain23Json, so edits here never reach long-term rows.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    /// <summary>
                    /// When the list is null the key is left out entirely rather than written as
                    /// null; an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                    /// <summary>
                    /// One short-term row per property sale. It has a single ImproveCost and no
                    /// indexed costs, unlike the long-term row further down.
                    /// </summary>
                    public class SaleofLandBuildStcgTypeJson
                    {
                        /// <summary>
                        /// Dates are stored and emitted as plain strings, with no parsing or format
                        /// check, so any text the caller sets passes through unchanged.
                        /// </summary>
                        public string DateofPurchase { get; set; }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Int64 amounts default to 0 and are always serialized, so in the output
                        /// an amount that was never set looks the same as a real zero.
                        /// </summary>
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCost { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        /// <summary>
                        /// TotalDedn and Balance are not computed from the cost fields here; they
                        /// hold whatever the code filling the row sets.
                        /// </summary>
                        public Int64 TotalDedn { get; set; }
                        public Int64 Balance { get; set; }
                        /// <summary>
                        /// With no Ignore attribute, a null ExemptionOrDednUs54 is written as
                        /// "ExemptionOrDednUs54": null rather than dropped.
                        /// </summary>
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }
            }
            /// <summary>
            /// Long-term counterpart of the short-term object. Each member is one category of sale,
            /// usually a single object but a list where rows repeat, and each nested type is
            /// declared next to the property that uses it.
            /// </summary>
            public class LongTermCapGain23Json
            {
                /// <summary>
                /// The type resolves to LongTermCapGain23Json.SaleofLandBuildJson, declared further
                /// down, and not to the short-term class of the same name, because in C# name
                /// lookup a member of the nearer enclosing class wins.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                /// <summary>
                /// A null SlumpSaleInLtcgDtls is serialized as null, since only some members of
                /// this class carry NullValueHandling.Ignore.
                /// </summary>
                public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
                /// <summary>
                /// Holds the two slump-sale parts side by side with their combined gain;
                /// CapgainonAssets_TOTSlump is stored as set, not added up from the parts.
                /// </summary>
                public class SlumpSaleInLtcgDtlsJson
                {
                    public SlumpSaleInLtcg_BEJSon SlumpSaleInLtcg_BE { get; set; }
                    public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                    public Int64 CapgainonAssets_TOTSlump { get; set; }
                }
                /// <summary>
                /// Has the same fields as SlumpSaleInLtcgJSon except that its gain key ends in _BE,
                /// so the two types emit different JSON keys and cannot be swapped without changing
                /// the output.
                /// </summary>
                public class SlumpSaleInLtcg_BEJSon
                {
                    public Int64 FMV11UAEii { get; set; }
                    public Int64 FMV11UAEiii { get; set; }
                    public Int64 FullConsideration { get; set; }
                    public Int64 NetWorthOfDivision { get; set; }
                    public Int64 SlumpBalance { get; set; }
                    public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                    public Int64 CapgainonAssets_BE { get; set; }
                }
                public class SlumpSaleInLtcgJSon
                {
                    public Int64 FMV11UAEii { get; set; }
                    public Int64 FMV11UAEiii { get; set; }
                    public Int64 FullConsideration { get; set; }
                    public Int64 NetWorthOfDivision { get; set; }
                    public Int64 SlumpBalance { get; set; }
                    public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
                /// <summary>
                /// No Ignore attribute, so a null bonds-and-debentures object is emitted as null.
                /// </summary>
                public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                public class SaleofBondsDebntrJson
                {
                    public Int64 FullConsideration { get; set; }
                    public DeductSec48Json DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public Int64 DeductionUs54F { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
                /// <summary>
                /// A list of proviso rows that is dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Proviso112ApplicableJson>Proviso112Applicable { get; set; }
                /// <summary>
                /// Proviso112SectionCode is a free string and is not checked against any set of
                /// codes. The _BE details are dropped when null, while null plain details are
                /// written as null.
                /// </summary>
                public class Proviso112ApplicableJson
                {
                    public string Proviso112SectionCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Proviso112Applicabledtls_BEJson Proviso112Applicabledtls_BE { get; set; }
                    public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
                public class Proviso112ApplicabledtlsJson
                {
                    public Int64 FullConsideration { get; set; }
                    public DeductSec48Json DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public Int64 DeductionUs54F { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
                /// <summary>
                /// A wider shape than Proviso112ApplicabledtlsJson. It keeps indexed and unindexed
                /// costs, a ForExcess track beside the ordinary balance and gain, and three tax
                /// amounts, none of them computed here.
                /// </summary>
                public class Proviso112Applicabledtls_BEJson
                {
                    public Int64 FullConsideration { get; set; }
                    /// <summary>
                    /// Uses its own nested deduction type rather than DeductSec48Json, so under
                    /// this key the DeductSec48 JSON shape differs from the DeductSec48 in the
                    /// other detail classes.
                    /// </summary>
                    public DeductSec48_1121_BEJson DeductSec48 { get; set; }
                    public class DeductSec48_1121_BEJson
                    {
                        public Int64 AquisitCostIndexed { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCostIndexed { get; set; }
                        public Int64 ImproveCost { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        public Int64 TotalDedn { get; set; }
                        public Int64 TotalDednForExcess { get; set; }
                    }
                    public Int64 BalanceCG { get; set; }
                    public Int64 BalanceCGForExcess { get; set; }
                    public Int64 DeductionUs54F { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                    public Int64 CapgainonAssetsForExcess { get; set; }
                    public Int64 Tax_S1121_20 { get; set; }
                    public Int64 Tax_S1121P_10 { get; set; }
                    public Int64 ExcessTax { get; set; }
                }
                /// <summary>
                /// A single object, unlike the Proviso112Applicable list.
                /// </summary>
                public Proviso112Applicable_115ACAJson Proviso112Applicable_115ACA { get; set; }
                public class Proviso112Applicable_115ACAJson
                {
                    public string Proviso112SectionCode { get; set; }
                    /// <summary>
                    /// Unlike Proviso112ApplicableJson, both detail members here use
                    /// Proviso112ApplicabledtlsJson. The _BE key therefore carries no indexed-cost
                    /// or tax fields, and it has no Ignore attribute.
                    /// </summary>
                    public Proviso112ApplicabledtlsJson Proviso112Applicabledtls_BE { get; set; }
                    public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
                public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                /// <summary>
                /// Each amount comes in three forms: a combined value and two suffixed splits. No
                /// code here ties the parts to the whole, so a combined 300 with splits 100 and 100
                /// serializes without complaint.
                /// </summary>
                public class SaleOfEquityShareUs112AJson
                {
                    public Int64 BalanceCG { get; set; }
                    public Int64 BalanceCGTransferBE { get; set; }
                    public Int64 BalanceCGTransferAE { get; set; }
                    public Int64 DeductionUs54F { get; set; }
                    public Int64 DeductionUs54FBE { get; set; }
                    public Int64 DeductionUs54FAE { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                    public Int64 CapgainonAssetsTransferBE { get; set; }
                    public Int64 CapgainonAssetsTransferAE { get; set; }
                }
                public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                /// <summary>
                /// Each of the three amounts appears in four independent properties, one of them
                /// with a ListDb suffix; nothing in the code links them.
                /// </summary>
                public class NRIProvisoSec48Json
                {
                    public Int64 LTCGWithoutBenefit { get; set; }
                    public Int64 LTCGWithoutBenefitTransferBEListDb { get; set; }
                    public Int64 LTCGWithoutBenefitTransferBE { get; set; }
                    public Int64 LTCGWithoutBenefitTransferAE { get; set; }
                    public Int64 DeductionUs54F { get; set; }
                    public Int64 DeductionUs54FTransferBEListDb { get; set; }
                    public Int64 DeductionUs54FTransferBE { get; set; }
                    public Int64 DeductionUs54FTransferAE { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public Int64 BalanceCGTransferBEListDb { get; set; }
                    public Int64 BalanceCGTransferBE { get; set; }
                    public Int64 BalanceCGTransferAE { get; set; }
                }
                public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                /// <summary>
                /// Holds two lists of rows plus a stored total that is not derived from those rows.
                /// </summary>
                public class NRIOnSec112and115Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NRIOnSec112and115DtlsJson>NRIOnSec112and115Dtls { get; set; }
                    /// <summary>
                    /// Each row has a SectionCode and two detail objects, _BE and _AE. These have
                    /// identical fields but are distinct types, and with no Ignore attribute either
                    /// one is emitted as null when unset.
                    /// </summary>
                    public class NRIOnSec112and115DtlsJson
                    {
                        public string SectionCode { get; set; }
                        public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }
                        public class NRIOnSec112and115Dtls_BEJson
                        { 
                            public Int64 FullValueConsdRecvUnqshr { get; set; }
                            public Int64 FairMrktValueUnqshr { get; set; }
                            public Int64 FullValueConsdSec50CA { get; set; }
                            public Int64 FullValueConsdOthUnqshr { get; set; }
                            public Int64 FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                            public Int64 DeductionUs54F { get; set; }
                            public Int64 CapgainonAssets { get; set; }
                        }
                        public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                        public class NRIOnSec112and115Dtls_AEJson
                        {
                            public Int64 FullValueConsdRecvUnqshr { get; set; }
                            public Int64 FairMrktValueUnqshr { get; set; }
                            public Int64 FullValueConsdSec50CA { get; set; }
                            public Int64 FullValueConsdOthUnqshr { get; set; }
                            public Int64 FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                            public Int64 DeductionUs54F { get; set; }
                            public Int64 CapgainonAssets { get; set; }
                        }
                    }
                    /// <summary>
                    /// Flat rows: the detail fields sit directly on the row instead of in _BE/_AE
                    /// sub-objects, and only DeductSec48 is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NRIOnSec115ADDtlsJson>NRIOnSec115ADDtls { get; set; }
                    public class NRIOnSec115ADDtlsJson
                    {
                        public string SectionCode { get; set; }
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Stored as set, not summed from either list.
                    /// </summary>
                    public Int64 TotalNRIOnSec112and115 { get; set; }
                }
                public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                /// <summary>
                /// Same fields as SaleOfEquityShareUs112AJson but a separate type under a separate
                /// key, so a change to one does not carry over to the other.
                /// </summary>
                public class NRISaleOfEquityShareUs112AJson
                {
                    public Int64 BalanceCG { get; set; }
                    public Int64 BalanceCGTransferBE { get; set; }
                    public Int64 BalanceCGTransferAE { get; set; }
                    public Int64 DeductionUs54F { get; set; }
                    public Int64 DeductionUs54FBE { get; set; }
                    public Int64 DeductionUs54FAE { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                    public Int64 CapgainonAssetsTransferBE { get; set; }
                    public Int64 CapgainonAssetsTransferAE { get; set; }
                }
                public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                /// <summary>
                /// The split suffixes differ from field to field (TransferBE/TransferAE against
                /// BE/AE), so each JSON key has to be matched by its exact name.
                /// </summary>
                public class NRISaleofForeignAssetJson
                {
                    public Int64 SaleonSpecAsset { get; set; }
                    public Int64 SaleonSpecAssetTransferBE { get; set; }
                    public Int64 SaleonSpecAssetTransferAE { get; set; }
                    public Int64 DednSpecAssetus115 { get; set; }
                    public Int64 DednSpecAssetus115BE { get; set; }
                    public Int64 DednSpecAssetus115AE { get; set; }
                    public Int64 BalonSpeciAsset { get; set; }
                    public Int64 BalonSpeciAssetTransferBE { get; set; }
                    public Int64 BalonSpeciAssetTransferAE { get; set; }
                }
                public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                /// <summary>
                /// Pairs a _BE details object with a plain one and a stored total. The two details
                /// types have identical fields but are distinct types.
                /// </summary>
                public class SaleofAssetNADtlsJson
                {
                    public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    public Int64 TotalCapgainonAssets { get; set; }
                }
                public class SaleofAssetNAJson
                {
                    public Int64 FullValueConsdRecvUnqshr { get; set; }
                    public Int64 FairMrktValueUnqshr { get; set; }
                    public Int64 FullValueConsdSec50CA { get; set; }
                    public Int64 FullValueConsdOthUnqshr { get; set; }
                    public Int64 FullConsideration { get; set; }
                    public DeductSec48Json DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
                public class SaleofAssetNA_BEJson
                {
                    public Int64 FullValueConsdRecvUnqshr { get; set; }
                    public Int64 FairMrktValueUnqshr { get; set; }
                    public Int64 FullValueConsdSec50CA { get; set; }
                    public Int64 FullValueConsdOthUnqshr { get; set; }
                    public Int64 FullConsideration { get; set; }
                    public DeductSec48Json DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }
                /// <summary>
                /// Long-term land and building container: per-property rows with indexed costs and
                /// excess-tax fields, plus totals and BE/AE splits that are stored as set and not
                /// summed from the rows.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson>SaleofLandBuildDtls { get; set; }
                    /// <summary>
                    /// Compared with the short-term row, this row replaces ImproveCost with a
                    /// CostOfImprovements object that lists dated improvements, and adds indexed,
                    /// EiB and excess-tax values.
                    /// </summary>
                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        public string DateofSale { get; set; }
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 AquisitCostIndex { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        public Int64 TotalDedn { get; set; }
                        public Int64 TotalDednForEiB { get; set; }
                        public CostOfImprovementsJson CostOfImprovements { get; set; }
                        /// <summary>
                        /// The two totals are not recomputed from the rows. With rows of 100000 and
                        /// 50000, TotalImprovecost stays 0 until the caller sets it to 150000.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson>CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is an int while the amounts are Int64; nothing here assigns
                                /// or checks the numbering, so any order comes from whoever fills
                                /// the list.
                                /// </summary>
                                public int slno { get; set; }
                                public Int64 ImproveCost { get; set; }
                                /// <summary>
                                /// The improvement date is kept as an unparsed string.
                                /// </summary>
                                public string ImproveDate { get; set; }
                                public Int64 CostOfImpIndex { get; set; }
                            }
                            public Int64 TotalImprovecost { get; set; }
                            public Int64 TotalindexImprovecost { get; set; }
                        }
                        public Int64 Balance { get; set; }
                        public Int64 BalanceForEiB { get; set; }
                        /// <summary>
                        /// ExemptionOrDednUs54 is marked Ignore here but not in the short-term row,
                        /// so a null value disappears from long-term rows yet appears as null in
                        /// short-term rows.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        public Int64 CapgainonAssets_1ea { get; set; }
                        public Int64 TaxSec1121aiiB { get; set; }
                        public Int64 TaxSec1121a { get; set; }
                        public Int64 ExcessAmtSec1121a { get; set; }
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                    public Int64 TotalLTCGImmblPrprty { get; set; }
                    public Int64 TotalLTCGImmblPrprtyBE { get; set; }
                    public Int64 TotalLTCGImmblPrprtyAE { get; set; }
                    public Int64 TotalExcessTax { get; set; }
                }
                /// <summary>
                /// The flag is a free string, and no code ties its value to whether UnutilizedCg is
                /// set; UnutilizedCg is dropped when null.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                /// <summary>
                /// The plain and Total deemed amounts are separate stored values, each with its own
                /// TransferBE/TransferAE split, and none is derived from another.
                /// </summary>
                public Int64 AmtDeemedLtcg { get; set; }
                public Int64 AmtDeemedLtcgTransferBE { get; set; }
                public Int64 AmtDeemedLtcgTransferAE { get; set; }
                public Int64 TotalAmtDeemedLtcg { get; set; }
                public Int64 TotalAmtDeemedLtcgTransferBE { get; set; }
                public Int64 TotalAmtDeemedLtcgTransferAE { get; set; }
                /// <summary>
                /// The pass-through amounts are split by rate into separate properties. Names with
                /// underscores, such as PassThrIncNatureLTCGUs112A12_5Per, are emitted exactly as
                /// written as JSON keys.
                /// </summary>
                public Int64 PassThrIncNatureLTCG { get; set; }
                public Int64 PassThrIncNatureLTCGUs112A { get; set; }
                public Int64 PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                public Int64 PassThrIncNatureLTCG10Per { get; set; }
                public Int64 PassThrIncNatureLTCG12_5Per { get; set; }
                public Int64 PassThrIncNatureLTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                /// <summary>
                /// These two totals sit beside NRICgDTAA but are stored on their own, so they are
                /// written even when NRICgDTAA is null and omitted.
                /// </summary>
                public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }
                public Int64 TotalAmtTaxUsDTAALtcg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                /// <summary>
                /// The object as a whole is dropped when null, but its Dtls list has no Ignore
                /// attribute, so a null list inside a present object is written as null. Rate is a
                /// string, so rates travel as text rather than numbers.
                /// </summary>
                public class CapitalLossBuyBackSharesJson
                {
                    public Int64 TotalCapitalLossBuyBackShares { get; set; }
                    public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                    public class CapitalLossBuyBackSharesDtlsJson
                    {
                        public string Rate { get; set; }
                        public Int64 Amount { get; set; }
                    }
                }
                /// <summary>
                /// A grand total stored as given; no member here adds up the categories above.
                /// </summary>
                public Int64 TotalLTCG { get; set; }
            }
            public partial class DeducClaimInfoJson
            {
                /// <summary>
                /// Eight lists of claim rows, each dropped when null. Us54 and Us54F share
                /// DeducClaimDtls54n54FJson, and Us54G and Us54GA share DeducClaimDtls54GJson, so
                /// changing either row type changes two JSON arrays at once.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                /// <summary>
                /// Stored as set, not summed from the claim lists.
                /// </summary>
                public Int64 TotDeductClaim { get; set; }
                public string DeductPAN { get; set; }
                /// <summary>
                /// Newtonsoft.Json looks for a public bool method named ShouldSerialize plus the
                /// property name and calls it before writing that property. If DeductPAN is renamed
                /// without this method, the check stops running without any error.
                /// </summary>
                public bool ShouldSerializeDeductPAN()
                {
                    // Both null and "" return false, so the key is omitted. A value of " " is not
                    // empty and is written. Deserialization does not call this method.
                    if (string.IsNullOrEmpty(DeductPAN))
                        return false;
                    else
                        return true;
                }
            }
        }
    }
}
}
