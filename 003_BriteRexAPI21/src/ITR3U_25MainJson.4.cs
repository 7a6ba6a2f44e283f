/*
 * Holds the short-term and long-term capital-gain sections of a JSON document as plain classes
 * that Newtonsoft.Json reads and writes, nested under ITR3U_25MainJson.ITRJSon.ScheduleCGFor23JSon
 * so each class name is scoped to its section. The classes carry values only and have no logic.
 * Every amount is a long, while dates, rates, flags and codes are strings, and no total is
 * computed from or checked against its parts. Serialization walks from ShortTermCapGainFor23JSon
 * or LongTermCapGain23Json down through their nested objects and lists, writing each property
 * under its own C# name. Properties marked NullValueHandling.Ignore drop out of the output when
 * null, and unmarked reference properties follow the serializer's settings.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography;
using Newtonsoft.Json.Schema;
using Formatting = Newtonsoft.Json.Formatting;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class ShortTermCapGainFor23JSon
                {    
                    /// <summary>
                    /// Amounts are long, so a key absent from the input deserializes as 0 and is
                    /// written back as 0. An absent figure and a real zero cannot be told apart
                    /// once loaded, and fractional amounts cannot be held.
                    /// </summary>
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    /// <summary>
                    /// The per-rate pass-through fields are independent of PassThrIncNatureSTCG.
                    /// With 300 in the 15Per field and 200 in the 20Per field, PassThrIncNatureSTCG
                    /// stays whatever the caller set and does not become 500.
                    /// </summary>
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG20Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// Because of this attribute, a null NRICgDTAA leaves the key out of the
                    /// written JSON instead of emitting "NRICgDTAA": null. Reading JSON without the
                    /// key leaves the property null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    /// <summary>
                    /// These two totals are plain stored values and are not derived from NRICgDTAA
                    /// here.
                    /// </summary>
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// When null, the object is omitted from the output entirely. Its type is the
                    /// nested ShortTermCapGainFor23JSon.CapitalLossBuyBackSharesJson declared
                    /// below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// TotalSTCG is written exactly as set; nothing in this class adds up the
                    /// fields above to produce it.
                    /// </summary>
                    public long TotalSTCG { get; set; }
                    /// <summary>
                    /// This is a separate type from the identically shaped
                    /// LongTermCapGain23Json.CapitalLossBuyBackSharesJson, so an instance of one
                    /// cannot be assigned to the other's property without copying each field.
                    /// TotalCapitalLossBuyBackShares is not summed from the list: with entries of
                    /// 100 and 250 it stays as set, not 350.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        /// <summary>
                        /// This list has no Ignore attribute. Under Newtonsoft's default settings a
                        /// null list is written as null and an empty list as [].
                        /// </summary>
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                        public class CapitalLossBuyBackSharesDtlsJson
                        {
                            /// <summary>
                            /// Rate is held as text with no numeric parsing, so values such as "15"
                            /// and "15.0" are different strings.
                            /// </summary>
                            public string Rate { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Five flat longs, with no balance or exemption object, unlike the long-term
                    /// SlumpSaleInLtcgJSon, which adds SlumpBalance and ExemptionOrDednUs54.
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
                    /// Four independent longs with no nested objects; none is computed from the
                    /// others.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTPaidTransferBE { get; set; }
                        public long NRItaxSTTPaidTransferAE { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    /// <summary>
                    /// Shares its leading members with SaleOnOtherAssetsJson, but the two are
                    /// distinct types and cannot stand in for each other when assigned.
                    /// </summary>
                    public class NRISecur115ADJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// DeductSec48 has no Ignore attribute, so under default settings a null
                        /// value is written as "DeductSec48": null rather than omitted.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Extends the NRISecur115ADJson shape with DeemedStcgOnAssets and an
                    /// ExemptionOrDednUs54 object before CapgainonAssets.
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
                    /// MFSectionCode is free text and nothing here restricts it. The _BE and plain
                    /// detail properties share the type EquityOrUnitSec94TypeMFonSTTJson, so the
                    /// same builder code can fill either, and each is omitted when null.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        public string MFSectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        /// <summary>
                        /// The key is written as TotalCapGainonassets, with a lower-case "assets",
                        /// unlike CapgainonAssets elsewhere. Renaming the property changes the JSON
                        /// key unless a JsonProperty name is added.
                        /// </summary>
                        public long TotalCapGainonassets { get; set; }                      
                    }
                    /// <summary>
                    /// This short-term type is unrelated to
                    /// LongTermCapGain23Json.SaleofLandBuildJson despite the shared name. It holds
                    /// only the detail list, which is omitted when null.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                        public class SaleofLandBuildStcgTypeJson
                        {
                            /// <summary>
                            /// Dates are kept as strings with no parsing or format check, so any
                            /// ordering or comparison done on them is textual.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            /// <summary>
                            /// Spellings such as AquisitCost and ExpOnTrans are the JSON keys as
                            /// written, so correcting them here would change the output.
                            /// </summary>
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn and Balance are stored, not derived. With AquisitCost 500,
                            /// ImproveCost 100 and ExpOnTrans 20, TotalDedn is 620 only if the
                            /// caller sets it to 620.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                        
                    }
                }
                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// SaleofLandBuildJson here resolves to the nested
                    /// LongTermCapGain23Json.SaleofLandBuildJson further down, because C# searches
                    /// the enclosing class's nested types before outer ones. The short-term class
                    /// of the same name is never used here.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    /// <summary>
                    /// These unmarked object properties are written as null under default settings
                    /// when unset, unlike the Ignore-marked ones around them.
                    /// </summary>
                    public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    /// <summary>
                    /// This is a list of Proviso112ApplicableJson entries. It is omitted when null
                    /// and written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    /// <summary>
                    /// A single object, not a list like Proviso112Applicable above, with no Ignore
                    /// attribute.
                    /// </summary>
                    public Proviso112Applicable_115ACAJson Proviso112Applicable_115ACA { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                    /// <summary>
                    /// UnutilizedLtcgFlag is a free-form string (System.String, the same type as
                    /// string). Nothing ties its value to whether UnutilizedCg below is set.
                    /// </summary>
                    public String UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// Each deemed amount comes as a base value plus TransferBE and TransferAE
                    /// variants. No relation among the three, or between them and the Total fields,
                    /// is enforced here.
                    /// </summary>
                    public long AmtDeemedLtcg { get; set; }
                    public long AmtDeemedLtcgTransferBE { get; set; }
                    public long AmtDeemedLtcgTransferAE { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcgTransferBE { get; set; }
                    public long TotalAmtDeemedLtcgTransferAE { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    /// <summary>
                    /// The underscore is part of the key, which is written as
                    /// "PassThrIncNatureLTCG12_5Per" verbatim.
                    /// </summary>
                    public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG12_5Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// Resolves to LongTermCapGain23Json.CapitalLossBuyBackSharesJson, the
                    /// long-term twin declared below, and is omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// TotalLTCG is a stored figure and is not recomputed from the sections above.
                    /// </summary>
                    public long TotalLTCG { get; set; }

                    /// <summary>
                    /// Groups a _BE object and a plain object, each with its own class.
                    /// CapgainonAssets_TOTSlump is kept separately and is not summed from them.
                    /// </summary>
                    public class SlumpSaleInLtcgDtlsJson
                    {
                        public SlumpSaleInLtcg_BEJSon SlumpSaleInLtcg_BE { get; set; }
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                        public long CapgainonAssets_TOTSlump { get; set; }
                    }
                    /// <summary>
                    /// Both detail properties use Proviso112ApplicabledtlsJson, so unlike
                    /// Proviso112ApplicableJson its _BE part has no ForExcess or tax fields.
                    /// Neither property is marked Ignore.
                    /// </summary>
                    public class Proviso112Applicable_115ACAJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls_BE { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Pairs the _BE and plain variants, which have identical members but separate
                    /// types, with an independently stored TotalCapgainonAssets.
                    /// </summary>
                    public class SaleofAssetNADtlsJson
                    {
                        public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        public long TotalCapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Identical in shape to the short-term CapitalLossBuyBackSharesJson but a
                    /// distinct type. Changes to one are not reflected in the other.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public long TotalCapitalLossBuyBackShares { get; set; }
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                        public class CapitalLossBuyBackSharesDtlsJson
                        {
                            public string Rate { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Matches SlumpSaleInLtcgJSon member for member except the last, which is
                    /// keyed CapgainonAssets_BE instead of CapgainonAssets in the JSON.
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
                    /// BalanceCG and CapgainonAssets are stored as given, and nothing here
                    /// subtracts DeductSec48 or DeductionUs54F.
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
                    /// Only the _BE detail carries the Ignore attribute, and it uses the richer
                    /// Proviso112Applicabledtls_BEJson type. The plain detail is written even when
                    /// null.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Proviso112Applicabledtls_BEJson Proviso112Applicabledtls_BE { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public class Proviso112ApplicabledtlsJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Holds parallel ForExcess values next to the regular ones, along with
                    /// Tax_S1121_20, Tax_S1121P_10 and ExcessTax. All of them are stored values,
                    /// and no tax or excess is calculated in this class.
                    /// </summary>
                    public class Proviso112Applicabledtls_BEJson
                    {
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// The key is still DeductSec48, as in the other detail classes, but the
                        /// object behind it has the extra indexed and ForExcess fields of
                        /// DeductSec48_1121_BEJson.
                        /// </summary>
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
                        /// Keeps indexed and unindexed acquisition and improvement costs side by
                        /// side, with two separate totals. Neither total is derived from the cost
                        /// fields.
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
                    /// Same members as NRISaleOfEquityShareUs112AJson but a separate type, with
                    /// each figure split into base, BE and AE variants.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long BalanceCGTransferBE { get; set; }
                        public long BalanceCGTransferAE { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long DeductionUs54FBE { get; set; }
                        public long DeductionUs54FAE { get; set; }
                        public long CapgainonAssets { get; set; }
                        public long CapgainonAssetsTransferBE { get; set; }
                        public long CapgainonAssetsTransferAE { get; set; }
                    }
                    /// <summary>
                    /// Each of the three figures appears four times: base, TransferBEListDb,
                    /// TransferBE and TransferAE. All twelve are independent longs.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long LTCGWithoutBenefitTransferBEListDb { get; set; }
                        public long LTCGWithoutBenefitTransferBE { get; set; }
                        public long LTCGWithoutBenefitTransferAE { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long DeductionUs54FTransferBEListDb { get; set; }
                        public long DeductionUs54FTransferBE { get; set; }
                        public long DeductionUs54FTransferAE { get; set; }
                        public long BalanceCG { get; set; }
                        public long BalanceCGTransferBEListDb { get; set; }
                        public long BalanceCGTransferBE { get; set; }
                        public long BalanceCGTransferAE { get; set; }
                    }
                    /// <summary>
                    /// Both lists are omitted when null. TotalNRIOnSec112and115 is not summed from
                    /// their entries.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }
                        public long TotalNRIOnSec112and115 { get; set; }
                        /// <summary>
                        /// Each entry pairs a SectionCode with _BE and _AE objects. Their two
                        /// classes have identical members but are not interchangeable types.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }
                            public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                            public class NRIOnSec112and115Dtls_BEJson
                            {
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
                            public class NRIOnSec112and115Dtls_AEJson
                            {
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
                        /// <summary>
                        /// A flat per-section record. Unlike the _BE and _AE classes above, its
                        /// DeductSec48 is marked Ignore and omitted when null.
                        /// </summary>
                        public class NRIOnSec115ADDtlsJson
                        {
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                    }
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long BalanceCGTransferBE { get; set; }
                        public long BalanceCGTransferAE { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long DeductionUs54FBE { get; set; }
                        public long DeductionUs54FAE { get; set; }
                        public long CapgainonAssets { get; set; }
                        public long CapgainonAssetsTransferBE { get; set; }
                        public long CapgainonAssetsTransferAE { get; set; }
                    }
                    /// <summary>
                    /// Three amounts, each with base, TransferBE and TransferAE variants, stored
                    /// without any arithmetic linking them.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }
                        public long SaleonSpecAssetTransferBE { get; set; }
                        public long SaleonSpecAssetTransferAE { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long DednSpecAssetus115BE { get; set; }
                        public long DednSpecAssetus115AE { get; set; }
                        public long BalonSpeciAsset { get; set; }
                        public long BalonSpeciAssetTransferBE { get; set; }
                        public long BalonSpeciAssetTransferAE { get; set; }
                    }
                    /// <summary>
                    /// Identical in members to SaleofAssetNA_BEJson below. A mapping written for
                    /// one type has to be repeated for the other.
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
                    public partial class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// This long-term detail list is omitted from the output when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// The three totals and TotalExcessTax are kept beside the list and are not
                        /// computed from its entries.
                        /// </summary>
                        public long TotalLTCGImmblPrprty { get; set; }
                        public long TotalLTCGImmblPrprtyBE { get; set; }
                        public long TotalLTCGImmblPrprtyAE { get; set; }
                        public long TotalExcessTax { get; set; }
                        public partial class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Purchase and sale dates are plain strings, as in the short-term
                            /// detail type, with no parsing or validation.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            /// <summary>
                            /// AquisitCostIndex stands beside AquisitCost as a separate long, and
                            /// no index is applied to the cost here.
                            /// </summary>
                            public long AquisitCostIndex { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                    }
                }
            }
        }
    }
}
