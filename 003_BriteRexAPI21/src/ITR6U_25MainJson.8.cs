/*
 * Defines plain data classes, nested inside ITR6U_25MainJson.ITRJSon, that Newtonsoft.Json writes
 * to JSON and reads back; apart from two serialization guards they contain no logic.
 * LongTermCapGainJSon is the hub. Its properties point to section objects such as
 * SaleofLandBuildJson, SlumpSaleInLtcgDtlsJson and NRIOnSec112and115JSon, which in turn hold lists
 * of detail rows and nested deduction objects. CurrYrLossesJSon groups the set-off bucket classes
 * that follow it. Reference properties marked NullValueHandling.Ignore disappear from the output
 * when null, other null references come out as JSON null, and long amounts are written even when
 * zero. The empty constructors leave every child object and list null, so code that fills a tree
 * must create each level before assigning into it.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
          
          
            public partial class Exemptionordednus541
            {
                public partial class ExemptionOrDednUs54DtlsJson
                {
                    #region ExemptionOrDednUs54DtlsJson

                    /// <summary>
                    /// Only an empty parameterless constructor is declared for this class here.
                    /// Newtonsoft.Json can call it to create the object while reading JSON, and
                    /// because it sets nothing, every member keeps its default.
                    /// </summary>
                    public ExemptionOrDednUs54DtlsJson()
                    {

                    }
                    #endregion ExemptionOrDednUs54DtlsJson
                }
            }
            public partial class LongTermCapGainJSon
            {

                /// <summary>
                /// Marked to be left out of the JSON when null, so a return with no land or
                /// building sale has no SaleofLandBuild key at all. After such JSON is read back
                /// the property stays null, and callers must check it before walking into it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                /// <summary>
                /// The qualified name points at the SlumpSaleInLtcgDtlsJson declared directly under
                /// ITRJSon in this file. That class pairs a SlumpSaleInLtcg_BE object with a
                /// SlumpSaleInLtcg object and a separate CapgainonAssets_TOTSlump.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6U_25MainJson.ITRJSon.SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }

                /// <summary>
                /// Typed as SaleofBondsDebntrJson, whose DeductSec48 is a DeductSec48JSon. The
                /// similarly named Saleofbondsdebntr class further down uses Deductsec483 and is
                /// not the type this property holds.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                /// <summary>
                /// Holds a Proviso112SectionCode string plus a _BE detail object and a plain detail
                /// object. Only the _BE detail carries the Ignore marker, so a null plain detail
                /// still shows up as JSON null inside this object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112ApplicableJson Proviso112Applicable { get; set; }

                /// <summary>
                /// SaleOfEquityShareUs112A and NRISaleOfEquityShareUs112A have the same three long
                /// fields but are separate types, so an instance of one cannot be assigned to the
                /// other. Each is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                /// <summary>
                /// Holds a BalanceCG and three LTCGWithoutBenefit amounts, one of them ending in
                /// ListDb. The whole object is dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIProvisoSec48JSon NRIProvisoSec48 { get; set; }

                /// <summary>
                /// Wraps two detail lists and a TotalNRIOnSec112and115. The wrapper is skipped when
                /// null, and so is each inner list, but an empty non-null list is written as []
                /// rather than disappearing.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOnSec112and115JSon NRIOnSec112and115 { get; set; }

                /// <summary>
                /// Same three longs as SaleOfEquityShareUs112AJson in a distinct type; the property
                /// is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISaleOfEquityShareUs112AJSon NRISaleOfEquityShareUs112A { get; set; }

                /// <summary>
                /// Pairs SaleofAssetNA_BE with SaleofAssetNA and a TotalCapgainonAssets. Nothing
                /// here adds the two inner CapgainonAssets values into that total, so whoever fills
                /// the object must keep them in step.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }

                /// <summary>
                /// A string with no JsonProperty attribute. Under default serializer settings a
                /// null value is therefore written as "UnutilizedLtcgFlag": null instead of being
                /// left out, unlike the attributed neighbours.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }

                /// <summary>
                /// Paired with UnutilizedLtcgFlag above: this object is left out when null, while
                /// the flag string is not.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                /// <summary>
                /// These deemed-gain amounts are plain longs. If a key is missing from incoming
                /// JSON the field stays 0, so a zero cannot be told apart from an absent value.
                /// With default settings each one is written even when it is 0.
                /// </summary>
                public long AmtDeemedLtcg { get; set; }

                public long AmtDeemedLtcgTransferBE { get; set; }

                public long AmtDeemedLtcgTransferAE { get; set; }

                /// <summary>
                /// The Total fields sit beside their parts, but no code in these classes sums them.
                /// For example, AmtDeemedLtcg 500 with TotalAmtDeemedLtcg 0 serializes exactly as
                /// stored, so the code that fills the object must set the totals.
                /// </summary>
                public long TotalAmtDeemedLtcg { get; set; }

                public long TotalAmtDeemedLtcgTransferBE { get; set; }

                public long TotalAmtDeemedLtcgTransferAE { get; set; }

                /// <summary>
                /// Pass-through amounts are kept in separate longs, told apart by the suffixes in
                /// their names. They hold whole numbers only, so fractional values must be rounded
                /// before they are stored.
                /// </summary>
                public long PassThrIncNatureLTCG { get; set; }

                public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }

                public long PassThrIncNatureLTCGUs112A { get; set; }

                public long PassThrIncNatureLTCG10Per { get; set; }

                public long PassThrIncNatureLTCG12_5Per { get; set; }

                public long PassThrIncNatureLTCG20Per { get; set; }

                /// <summary>
                /// Omitted when null. The two DTAA totals after it are plain longs and are written
                /// even when 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                /// <summary>
                /// TotalAmtNotTaxUsDTAALtcg and TotalAmtTaxUsDTAALtcg are two independent totals;
                /// neither is derived from NRICgDTAA in this class.
                /// </summary>
                public long TotalAmtNotTaxUsDTAALtcg { get; set; }

                public long TotalAmtTaxUsDTAALtcg { get; set; }

                /// <summary>
                /// TotalLTCG is a single long with no link to the section objects above, so setting
                /// or clearing a section does not change it.
                /// </summary>
                public long TotalLTCG { get; set; }

                /// <summary>
                /// Holds a total and a list of rate-and-amount rows. The wrapper is left out when
                /// null, but the list inside it has no such marker.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                #region LongTermCapGainJSon

                /// <summary>
                /// Creates the object with every section reference null and every amount 0.
                /// Sections must be created before their fields are set.
                /// </summary>
                public LongTermCapGainJSon()
                {

                }
                #endregion LongTermCapGainJSon
                /// <summary>
                /// Groups buy-back capital loss rows under one TotalCapitalLossBuyBackShares. The
                /// total is stored, not computed: for rows of 300 and 200 the caller must set 500
                /// itself.
                /// </summary>
                public class CapitalLossBuyBackSharesJson
                {
                    public long TotalCapitalLossBuyBackShares { get; set; }
                    /// <summary>
                    /// No Ignore marker here, so under default settings a null list is written as
                    /// null, while an empty list becomes [].
                    /// </summary>
                    public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                    #region CapitalLossBuyBackSharesJson

                    public CapitalLossBuyBackSharesJson()
                    {

                    }
                    #endregion CapitalLossBuyBackSharesJson
                }

                public class CapitalLossBuyBackSharesDtlsJson
                {
                    /// <summary>
                    /// Rate is kept as text, so its JSON value is a string. Any numeric rate must
                    /// be formatted by the caller before it is assigned.
                    /// </summary>
                    public string Rate { get; set; }
                    public long Amount { get; set; }
                    #region CapitalLossBuyBackSharesDtlsJson

                    public CapitalLossBuyBackSharesDtlsJson()
                    {

                    }
                    #endregion CapitalLossBuyBackSharesDtlsJson
                }
                /// <summary>
                /// Holds the land and building detail rows and three totals. The BE and AE totals
                /// are separate fields and are derived neither from TotalLTCGImmblPrprty nor from
                /// the rows.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    public long TotalLTCGImmblPrprty { get; set; }

                    public long TotalLTCGImmblPrprtyBE { get; set; }

                    public long TotalLTCGImmblPrprtyAE { get; set; }
                    #region SaleofLandBuildJson

                    public SaleofLandBuildJson()
                    {

                    }
                    #endregion SaleofLandBuildJson

                    /// <summary>
                    /// Describes one sold property. Its two date strings are the only members in
                    /// this file guarded by ShouldSerialize methods, so they are the only strings
                    /// here that drop out of the JSON when empty.
                    /// </summary>
                    public class SaleofLandBuildDtlsJson
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus
                        /// the property name before writing that property. Returning false for null
                        /// or "" removes the DateofPurchase key. So "" is left out, while " " is
                        /// still written because IsNullOrEmpty does not trim.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else
                                return true;
                        }

                        public string DateofSale { get; set; }


                        /// <summary>
                        /// Same rule for DateofSale: the key is written only when the string holds
                        /// at least one character.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// The amounts below are independent longs with no cross-checks. Any
                        /// relation among FullConsideration, TotalDedn, Balance and CapgainonAssets
                        /// has to be kept by the code that fills them.
                        /// </summary>
                        public long FullConsideration { get; set; }

                        public long PropertyValuation { get; set; }

                        public long FullConsideration50C { get; set; }

                        public long AquisitCost { get; set; }

                        /// <summary>
                        /// Has no Ignore marker, so a row without improvements still writes
                        /// "CostOfImprovements": null unless the serializer settings suppress
                        /// nulls.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }

                        public long AquisitCostIndex { get; set; }

                        public long ExpOnTrans { get; set; }

                        public long TotalDedn { get; set; }

                        public long Balance { get; set; }

                        /// <summary>
                        /// Left out when null, unlike CostOfImprovements above, so the two optional
                        /// sub-objects of a row behave differently in the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }
                        /// <summary>
                        /// Also omitted when null. CapgainonAssets just before it is written even
                        /// when 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        #region SaleofLandBuildDtlsJson

                        public SaleofLandBuildDtlsJson()
                        {

                        }
                        #endregion SaleofLandBuildDtlsJson

                        /// <summary>
                        /// Holds improvement rows plus TotalImprovecost and TotalindexImprovecost.
                        /// The caller sets both totals; they are not summed from the rows.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            /// <summary>
                            /// Left out when null, but an empty list is written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                            public long TotalImprovecost { get; set; }

                            public long TotalindexImprovecost { get; set; }
                            #region CostOfImprovementsJson

                            public CostOfImprovementsJson()
                            {

                            }
                            #endregion CostOfImprovementsJson

                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is the only int in this file, so values outside int range
                                /// cannot be stored. Nothing here checks that values are unique or
                                /// in order.
                                /// </summary>
                                public int slno { get; set; }

                                public long ImproveCost { get; set; }

                                /// <summary>
                                /// ImproveDate has no ShouldSerialize guard. Unlike the sale-row
                                /// dates, an empty string is written as "" and null as null.
                                /// </summary>
                                public string ImproveDate { get; set; }

                                public long CostOfImpIndex { get; set; }
                                #region CostOfImprovementsDtlsJson

                                public CostOfImprovementsDtlsJson()
                                {

                                }
                                #endregion CostOfImprovementsDtlsJson
                            }
                        }
                    }
                }
            }
            public partial class Exemptionordednus542JSon
            {
                #region Exemptionordednus542JSon

                /// <summary>
                /// The only member declared here for this partial class. As a long it is written
                /// even when 0.
                /// </summary>
                public long ExemptionGrandTotal { get; set; }

                public Exemptionordednus542JSon()
                {

                }
                #endregion Exemptionordednus542JSon
            }
            public partial class SlumpSaleInLtcgDtlsJson
            {

                    /// <summary>
                    /// Neither slump part is marked Ignore, so a missing part serializes as null.
                    /// CapgainonAssets_TOTSlump is stored separately and is not added up from the
                    /// two parts.
                    /// </summary>
                    public SlumpSaleInLtcg_BEJson SlumpSaleInLtcg_BE { get; set; }

                    public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }

                    public long CapgainonAssets_TOTSlump { get; set; }
                    #region SlumpSaleInLtcgDtlsJson

                    public SlumpSaleInLtcgDtlsJson()
                    {

                    }
                    #endregion SlumpSaleInLtcgDtlsJson

                }

                public partial class SlumpSaleInLtcg_BEJson
                {
                    #region SlumpSaleInLtcg_BEJson

                    /// <summary>
                    /// Matches SlumpSaleInLtcgJson field for field, except that its gain field is
                    /// named CapgainonAssets_BE. The two objects therefore produce different JSON
                    /// keys for that amount.
                    /// </summary>
                    public long FMV11UAEii { get; set; }

                    public long FMV11UAEiii { get; set; }

                    public long FullConsideration { get; set; }

                    public long NetWorthOfDivision { get; set; }

                    public long SlumpBalance { get; set; }

                    public long DeductionUnderSec54 { get; set; }

                    public long CapgainonAssets_BE { get; set; }

                    public SlumpSaleInLtcg_BEJson()
                    {

                    }
                    #endregion SlumpSaleInLtcg_BEJson

                }

                public partial class SlumpSaleInLtcgJson
                {
                    #region SlumpSaleInLtcgJson

                    /// <summary>
                    /// Same seven longs as the _BE class, with the gain under the plain
                    /// CapgainonAssets key.
                    /// </summary>
                    public long FMV11UAEii { get; set; }

                    public long FMV11UAEiii { get; set; }

                    public long FullConsideration { get; set; }

                    public long NetWorthOfDivision { get; set; }

                    public long SlumpBalance { get; set; }

                    public long DeductionUnderSec54 { get; set; }

                    public long CapgainonAssets { get; set; }

                    public SlumpSaleInLtcgJson()
                    {

                    }
                    #endregion SlumpSaleInLtcgJson

                }
                public partial class Saleofbondsdebntr
                {
                    #region Saleofbondsdebntr

                    /// <summary>
                    /// Same three members as SaleofBondsDebntrJson, but here DeductSec48 is typed
                    /// Deductsec483 and carries the Ignore marker. The JSON key is DeductSec48 in
                    /// both classes because the property name is the same.
                    /// </summary>
                    public long FullConsideration { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Deductsec483 DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }

                    public Saleofbondsdebntr()
                    {

                    }
                    #endregion Saleofbondsdebntr

                }
                public partial class Deductsec483
                {
                    #region Deductsec483

                    /// <summary>
                    /// Four longs. TotalDedn is stored beside the three cost fields and is not
                    /// derived from them by this class.
                    /// </summary>
                    public long AquisitCost { get; set; }

                    public long ImproveCost { get; set; }

                    public long ExpOnTrans { get; set; }

                    public long TotalDedn { get; set; }

                    public Deductsec483()
                    {

                    }
                    #endregion Deductsec483

                }
                public partial class SaleofBondsDebntrJson
                {
                    #region SaleofBondsDebntrJson

                    /// <summary>
                    /// DeductSec48 here has no Ignore marker, so a null deduction object is written
                    /// as null, unlike in Saleofbondsdebntr.
                    /// </summary>
                    public long FullConsideration { get; set; }

                    public DeductSec48JSon DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }

                    public SaleofBondsDebntrJson()
                    {

                    }
                    #endregion SaleofBondsDebntrJson

                }
                public partial class Proviso112ApplicableJson
                {
                    #region Proviso112ApplicableJson

                    /// <summary>
                    /// A free-form string; the class does not restrict which codes it may hold.
                    /// </summary>
                    public string Proviso112SectionCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Proviso112Applicabledtls_BEJson Proviso112Applicabledtls_BE { get; set; }

                    public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                    public Proviso112ApplicableJson()
                    {

                    }

                    public partial class Proviso112Applicabledtls_BEJson
                    {
                        /// <summary>
                        /// Besides the gain, the _BE detail stores CapgainonAssetsForExcess, two
                        /// Tax_ amounts and ExcessTax. The caller sets all of them; no method here
                        /// computes one from another.
                        /// </summary>
                        public long FullConsideration { get; set; }

                        /// <summary>
                        /// Uses DeductSec48_BEJson, declared just below, which carries both indexed
                        /// and unindexed cost pairs plus TotalDednForExcess.
                        /// </summary>
                        public DeductSec48_BEJson DeductSec48 { get; set; }

                        public long CapgainonAssets { get; set; }

                        public long CapgainonAssetsForExcess { get; set; }

                        public long Tax_S1121_20 { get; set; }

                        public long Tax_S1121P_10 { get; set; }

                        public long ExcessTax { get; set; }
                        #region Proviso112Applicabledtls_BEJson

                        public Proviso112Applicabledtls_BEJson()
                        {

                        }
                        #endregion Proviso112Applicabledtls_BEJson

                    }

                    public partial class DeductSec48_BEJson
                    {
                        /// <summary>
                        /// Each cost appears twice, indexed and unindexed, and there are two
                        /// totals, TotalDedn and TotalDednForExcess. Which fields feed which total
                        /// is left to the caller.
                        /// </summary>
                        public long AquisitCostIndexed { get; set; }

                        public long AquisitCost { get; set; }

                        public long ImproveCostIndexed { get; set; }

                        public long ImproveCost { get; set; }

                        public long ExpOnTrans { get; set; }

                        public long TotalDedn { get; set; }

                        public long TotalDednForExcess { get; set; }
                        #region DeductSec48_BEJson

                        public DeductSec48_BEJson()
                        {

                        }
                        #endregion DeductSec48_BEJson

                    }

                    public partial class Proviso112ApplicabledtlsJson
                    {
                        /// <summary>
                        /// The plain detail keeps only the consideration, a deduction object and
                        /// BalanceCG. It has no fields for the excess and tax amounts the _BE
                        /// detail records.
                        /// </summary>
                        public long FullConsideration { get; set; }

                        public DeductSec48JSon DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }
                        #region Proviso112ApplicabledtlsJson

                        public Proviso112ApplicabledtlsJson()
                        {

                        }
                        #endregion Proviso112ApplicabledtlsJson

                    }
                    #endregion Proviso112ApplicableJson

                }
                public partial class SaleOfEquityShareUs112AJson
                {
                    #region SaleOfEquityShareUs112AJson

                    /// <summary>
                    /// Three separate longs; the code does not tie CapgainonAssets to the
                    /// TransferBE and TransferAE amounts.
                    /// </summary>
                    public long CapgainonAssets { get; set; }

                    public long CapgainonAssetsTransferBE { get; set; }

                    public long CapgainonAssetsTransferAE { get; set; }

                    public SaleOfEquityShareUs112AJson()
                    {

                    }
                    #endregion SaleOfEquityShareUs112AJson

                }
                public partial class NRIProvisoSec48JSon
                {
                    #region NRIProvisoSec48JSon

                    /// <summary>
                    /// LTCGWithoutBenefitTransferBEListDb is a distinct key next to
                    /// LTCGWithoutBenefitTransferBE. Both are written, and filling one does not
                    /// fill the other.
                    /// </summary>
                    public long BalanceCG { get; set; }

                    public long LTCGWithoutBenefitTransferBEListDb { get; set; }

                    public long LTCGWithoutBenefitTransferBE { get; set; }

                    public long LTCGWithoutBenefitTransferAE { get; set; }

                    public NRIProvisoSec48JSon()
                    {

                    }
                    #endregion NRIProvisoSec48JSon

                }

                public partial class NRIOnSec112and115JSon
                {

                    /// <summary>
                    /// Two lists share one wrapper, and each is left out when null.
                    /// TotalNRIOnSec112and115 is written even when both lists are missing.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }

                    public long TotalNRIOnSec112and115 { get; set; }
                    #region NRIOnSec112and115JSon

             

                    public NRIOnSec112and115JSon()
                    {

                    }
                    #endregion NRIOnSec112and115JSon

                    /// <summary>
                    /// Each row carries a SectionCode and splits its figures into a _BE object and
                    /// an _AE object, neither of them marked Ignore.
                    /// </summary>
                    public class NRIOnSec112and115DtlsJson
                    {
                        public string SectionCode { get; set; }

                        public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }

                        public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                        #region NRIOnSec112and115DtlsJson

                        public NRIOnSec112and115DtlsJson()
                        {

                        }
                        #endregion NRIOnSec112and115DtlsJson

                    }

                    /// <summary>
                    /// The _AE and _BE rows have identical fields but are distinct types, so a _BE
                    /// instance cannot be placed in the _AE property.
                    /// </summary>
                    public class NRIOnSec112and115Dtls_AEJson
                    {
                        /// <summary>
                        /// The four consideration inputs and FullConsideration are independent
                        /// longs; deriving FullConsideration from them is left to the caller.
                        /// </summary>
                        public long FullValueConsdRecvUnqshr { get; set; }

                        public long FairMrktValueUnqshr { get; set; }

                        public long FullValueConsdSec50CA { get; set; }

                        public long FullValueConsdOthUnqshr { get; set; }

                        public long FullConsideration { get; set; }

                        public DeductSec48JSon DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }
                        #region NRIOnSec112and115Dtls_AEJson

                        public NRIOnSec112and115Dtls_AEJson()
                        {

                        }
                        #endregion NRIOnSec112and115Dtls_AEJson

                    }

                    /// <summary>
                    /// Same layout as the _AE class above, used for the _BE half of each row.
                    /// </summary>
                    public class NRIOnSec112and115Dtls_BEJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }

                        public long FairMrktValueUnqshr { get; set; }

                        public long FullValueConsdSec50CA { get; set; }

                        public long FullValueConsdOthUnqshr { get; set; }

                        public long FullConsideration { get; set; }

                        public DeductSec48JSon DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }
                        #region NRIOnSec112and115Dtls_BEJson

                        public NRIOnSec112and115Dtls_BEJson()
                        {

                        }
                        #endregion NRIOnSec112and115Dtls_BEJson

                    }

                    /// <summary>
                    /// Unlike NRIOnSec112and115DtlsJson rows, a 115AD row is flat: its SectionCode
                    /// and amounts sit directly on the row rather than in _BE and _AE sub-objects.
                    /// </summary>
                    public class NRIOnSec115ADDtlsJson
                    {
                        public string SectionCode { get; set; }

                        public long FullValueConsdRecvUnqshr { get; set; }

                        public long FairMrktValueUnqshr { get; set; }

                        public long FullValueConsdSec50CA { get; set; }

                        public long FullValueConsdOthUnqshr { get; set; }

                        public long FullConsideration { get; set; }

                        public DeductSec48JSon DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }
                        #region NRIOnSec115ADDtlsJson

                        public NRIOnSec115ADDtlsJson()
                        {

                        }
                        #endregion NRIOnSec115ADDtlsJson

                    }
                }
                public partial class Deductsec485
                {
                    #region Deductsec485

                    /// <summary>
                    /// Same four longs as Deductsec483, but a separate type, so the two cannot be
                    /// interchanged.
                    /// </summary>
                    public long AquisitCost { get; set; }

                    public long ImproveCost { get; set; }

                    public long ExpOnTrans { get; set; }

                    public long TotalDedn { get; set; }

                    public Deductsec485()
                    {

                    }
                    #endregion Deductsec485

                }
                public partial class NRISaleOfEquityShareUs112AJSon
                {
                    #region NRISaleOfEquityShareUs112AJSon

                    /// <summary>
                    /// Same three longs as SaleOfEquityShareUs112AJson, kept as a separate type.
                    /// </summary>
                    public long CapgainonAssets { get; set; }

                    public long CapgainonAssetsTransferBE { get; set; }

                    public long CapgainonAssetsTransferAE { get; set; }

                    public NRISaleOfEquityShareUs112AJSon()
                    {

                    }
                    #endregion NRISaleOfEquityShareUs112AJSon

                }
                public partial class SaleofAssetNADtlsJson
                {
                    #region SaleofAssetNADtlsJson

                    /// <summary>
                    /// Neither part is marked Ignore, so a missing part serializes as null.
                    /// TotalCapgainonAssets is set by the caller, not summed from the parts'
                    /// CapgainonAssets.
                    /// </summary>
                    public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }

                    public SaleofAssetNAJson SaleofAssetNA { get; set; }

                    public long TotalCapgainonAssets { get; set; }

                    public SaleofAssetNADtlsJson()
                    {

                    }
                    #endregion SaleofAssetNADtlsJson

                }
                public partial class SaleofAssetNAJson
                {
                    #region SaleofAssetNAJson

                    /// <summary>
                    /// Fields run from the consideration inputs through FullConsideration, a
                    /// DeductSec48 object, BalanceCG and an ExemptionOrDednUs54 object to
                    /// CapgainonAssets. Each step is stored, not computed.
                    /// </summary>
                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }

                    public DeductSec48JSon DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }

                    /// <summary>
                    /// Unlike the land and building row, ExemptionOrDednUs54 here has no Ignore
                    /// marker, so a null value is written as null.
                    /// </summary>
                    public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                    public long CapgainonAssets { get; set; }

                    public SaleofAssetNAJson()
                    {

                    }
                    #endregion SaleofAssetNAJson

                }
                public partial class SaleofAssetNA_BEJson
                {
                    #region SaleofAssetNA_BEJson

                    /// <summary>
                    /// Same nine members and JSON keys as SaleofAssetNAJson, so in the output only
                    /// the containing property name tells the two apart.
                    /// </summary>
                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }

                    public DeductSec48JSon DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }

                    public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                    public long CapgainonAssets { get; set; }

                    public SaleofAssetNA_BEJson()
                    {

                    }
                    #endregion SaleofAssetNA_BEJson

                }
                public partial class Deducclaimdtlsus54d
                {
                    #region Deducclaimdtlsus54d

                    /// <summary>
                    /// The dates are plain strings with no format check and no ShouldSerialize
                    /// guard, so empty values are written as "".
                    /// </summary>
                    public string DateofAcquisition { get; set; }

                    public long CostofNewLandBuilding { get; set; }

                    public string DateofPurchase { get; set; }

                    public long AmtDeposited { get; set; }

                    public long AmtDeducted { get; set; }

                    public Deducclaimdtlsus54d()
                    {

                    }
                    #endregion Deducclaimdtlsus54d

                }
                public partial class Deducclaimdtlsus54ec
                {
                    #region Deducclaimdtlsus54ec

                    /// <summary>
                    /// Same pattern: two date strings that are written even when empty, plus two
                    /// amounts.
                    /// </summary>
                    public string DateofTransfer { get; set; }

                    public long AmtInvested { get; set; }

                    public string DateofInvestment { get; set; }

                    public long AmtDeducted { get; set; }

                    public Deducclaimdtlsus54ec()
                    {

                    }
                    #endregion Deducclaimdtlsus54ec

                }
                public partial class Deducclaimdtlsus54g
                {
                    #region Deducclaimdtlsus54g

                    /// <summary>
                    /// Deducclaimdtlsus54g and Deducclaimdtlsus54ga below have identical members
                    /// but are separate types.
                    /// </summary>
                    public string DateofTransfer { get; set; }

                    public long CostofNewAsset { get; set; }

                    public string DateofPurchase { get; set; }

                    public long AmtDeposited { get; set; }

                    public long AmtDeducted { get; set; }

                    public Deducclaimdtlsus54g()
                    {

                    }
                    #endregion Deducclaimdtlsus54g

                }
                public partial class Deducclaimdtlsus54ga
                {
                    #region Deducclaimdtlsus54ga

                    public string DateofTransfer { get; set; }

                    public long CostofNewAsset { get; set; }

                    public string DateofPurchase { get; set; }

                    public long AmtDeposited { get; set; }

                    public long AmtDeducted { get; set; }

                    public Deducclaimdtlsus54ga()
                    {

                    }
                    #endregion Deducclaimdtlsus54ga

                }
                public partial class CurrYrLossesJSon
                {

                    /// <summary>
                    /// Every set-off block is left out when null, so a partly filled loss table
                    /// emits only the blocks that were created.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Inlosssetoff InLossSetOff { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Instcg15per InStcg15Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Instcg20per InStcg20Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Instcg30per InStcg30Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Instcgapprate InStcgAppRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Instcgdtaarate InStcgDTAARate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Inltcg10per InLtcg10Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Inltcg12_5per InLtcg12_5Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Inltcg20per InLtcg20Per { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Inltcgdtaarate InLtcgDTAARate { get; set; }

                    /// <summary>
                    /// TotLossSetOff and LossRemainSetOff are objects separate from InLossSetOff;
                    /// nothing here derives them from the bucket blocks.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Totlosssetoff TotLossSetOff { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Lossremainsetoff LossRemainSetOff { get; set; }
                    #region CurrYrLossesJSon

                    public CurrYrLossesJSon()
                    {

                    }
                    #endregion CurrYrLossesJSon

                }
                public partial class Inlosssetoff
                {
                    #region Inlosssetoff

                    /// <summary>
                    /// Nine set-off columns, five Stcl and four Ltcl, matching the buckets in
                    /// CurrYrLossesJSon. The same column names reappear inside the bucket classes.
                    /// </summary>
                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long LtclSetOff10Per { get; set; }

                    public long LtclSetOff12_5Per { get; set; }

                    public long LtclSetOff20Per { get; set; }

                    public long LtclSetOffDTAARate { get; set; }

                    public Inlosssetoff()
                    {

                    }
                    #endregion Inlosssetoff

                }
                public partial class Instcg15per
                {
                    #region Instcg15per

                    /// <summary>
                    /// Each short-term bucket holds CurrYearIncome, the set-off columns of the
                    /// other four Stcl buckets but not its own, and CurrYrCapGain. This one lacks
                    /// StclSetoff15Per, and no short-term bucket has Ltcl columns.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long CurrYrCapGain { get; set; }

                    public Instcg15per()
                    {

                    }
                    #endregion Instcg15per

                }
                public partial class Instcg20per
                {
                    #region Instcg20per

                    /// <summary>
                    /// Lacks StclSetoff20Per, the column for its own bucket.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long CurrYrCapGain { get; set; }

                    public Instcg20per()
                    {

                    }
                    #endregion Instcg20per

                }
                public partial class Instcg30per
                {
                    #region Instcg30per

                    /// <summary>
                    /// Lacks StclSetoff30Per, the column for its own bucket.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long CurrYrCapGain { get; set; }

                    public Instcg30per()
                    {

                    }
                    #endregion Instcg30per

                }
                public partial class Instcgapprate
                {
                    #region Instcgapprate

                    /// <summary>
                    /// Lacks StclSetoffAppRate, the column for its own bucket.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long CurrYrCapGain { get; set; }

                    public Instcgapprate()
                    {

                    }
                    #endregion Instcgapprate

                }
                public partial class Instcgdtaarate
                {
                    #region Instcgdtaarate

                    /// <summary>
                    /// Lacks StclSetoffDTAARate, the column for its own bucket.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long CurrYrCapGain { get; set; }

                    public Instcgdtaarate()
                    {

                    }
                    #endregion Instcgdtaarate

                }
                public partial class Inltcg10per
                {
                    #region Inltcg10per

                    /// <summary>
                    /// Long-term buckets carry all five Stcl columns plus the Ltcl columns of the
                    /// other long-term buckets. This one lacks LtclSetOff10Per.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long LtclSetOff12_5Per { get; set; }

                    public long LtclSetOff20Per { get; set; }

                    public long LtclSetOffDTAARate { get; set; }

                    /// <summary>
                    /// CurrYrCapGain is stored, not computed from CurrYearIncome and the set-off
                    /// columns.
                    /// </summary>
                    public long CurrYrCapGain { get; set; }

                    public Inltcg10per()
                    {

                    }
                    #endregion Inltcg10per

                }
                public partial class Inltcg12_5per
                {
                    #region Inltcg12_5per

                    /// <summary>
                    /// Lacks LtclSetOff12_5Per, the column for its own bucket, while keeping all
                    /// five Stcl columns.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long LtclSetOff10Per { get; set; }

                    public long LtclSetOff20Per { get; set; }

                    public long LtclSetOffDTAARate { get; set; }

                    public long CurrYrCapGain { get; set; }

                    public Inltcg12_5per()
                    {

                    }
                    #endregion Inltcg12_5per

                }
                public partial class Inltcg20per
                {
                    #region Inltcg20per

                    /// <summary>
                    /// Holds CurrYearIncome, the five Stcl columns, and the LtclSetOff10Per and
                    /// LtclSetOff12_5Per columns.
                    /// </summary>
                    public long CurrYearIncome { get; set; }

                    public long StclSetoff15Per { get; set; }

                    public long StclSetoff20Per { get; set; }

                    public long StclSetoff30Per { get; set; }

                    public long StclSetoffAppRate { get; set; }

                    public long StclSetoffDTAARate { get; set; }

                    public long LtclSetOff10Per { get; set; }

                    public long LtclSetOff12_5Per { get; set; }

        #endregion Inltcg20per

    }
}
}
}
