/*
 * Defines a tree of plain data classes that Newtonsoft.Json turns to and from JSON, covering
 * capital-gain sale details, set-off of current-year losses and accrual buckets. Apart from two
 * ShouldSerialize checks, nothing here runs logic: each class only holds values, with amounts
 * typed as long and dates kept as strings. The C# nesting of types shapes only their type names.
 * The JSON shape comes from which properties hold which objects. Reference-typed properties marked
 * with NullValueHandling.Ignore drop out of the output when null, and unmarked ones are written as
 * an explicit null under default serializer settings.
 */
namespace BriteRex.API21
{
    using System.Collections.Generic;
    using Newtonsoft.Json;
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class LongTermCapGainJSon
            {
                public partial class CapitalLossBuyBackSharesDtlsJson
                {
                }

                /// <summary>
                /// Groups the per-sale entries with three aggregate fields. Nothing in these
                /// classes sums the entries into TotalLTCGImmblPrprty or its two variants, so
                /// whoever fills the object must keep the totals consistent with the list.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    /// <summary>
                    /// A null list leaves the key out of the output, while an empty list is still
                    /// written as []. On reading, a JSON null is skipped and the property keeps
                    /// whatever value it already had.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    /// <summary>
                    /// Being a long, this can't be null, so the Ignore setting would never apply to
                    /// it; it is written as 0 when never set, under default value handling.
                    /// </summary>
                    public long TotalLTCGImmblPrprty { get; set; }

                    public long TotalLTCGImmblPrprtyBE { get; set; }

                    public long TotalLTCGImmblPrprtyAE { get; set; }

                    /// <summary>
                    /// One entry per sale. Its two date strings are the only members in this file
                    /// whose output is decided by ShouldSerialize methods rather than by
                    /// attributes.
                    /// </summary>
                    public class SaleofLandBuildDtlsJson
                    {
                        /// <summary>
                        /// Stored as a raw string with no format check in this class; whatever text
                        /// is set is emitted unchanged.
                        /// </summary>
                        public string DateofPurchase { get; set; }
                        
                        /// <summary>
                        /// Newtonsoft.Json finds this method through the
                        /// ShouldSerialize-plus-property-name pattern and calls it before writing
                        /// DateofPurchase. For null or "" it returns false, so the key is left out.
                        /// A single space is not empty, so " " would still be written.
                        /// Deserialization never calls this method.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(this.DateofPurchase)) return false;
                            else return true;
                        }

                        public string DateofSale { get; set; }

                        /// <summary>
                        /// Applies the same rule as ShouldSerializeDateofPurchase, but to
                        /// DateofSale. The two checks are independent, so an entry can carry one
                        /// date in the output without the other.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(this.DateofSale)) return false;
                            else return true;
                        }

                        public long FullConsideration { get; set; }

                        public long PropertyValuation { get; set; }

                        public long FullConsideration50C { get; set; }

                        public long AquisitCost { get; set; }

                        /// <summary>
                        /// Unlike ExemptionOrDednUs54 and TrnsfImmblPrprty below, this object has
                        /// no Ignore attribute. A null value here is therefore written as an
                        /// explicit null under default settings instead of being dropped.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }

                        public long AquisitCostIndex { get; set; }

                        public long ExpOnTrans { get; set; }

                        public long TotalDedn { get; set; }

                        public long Balance { get; set; }

                        /// <summary>
                        /// A null value drops the ExemptionOrDednUs54 key from the output; a
                        /// non-null object is written with its own members.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }

                        /// <summary>
                        /// Same null rule as ExemptionOrDednUs54: leaving this unset removes the
                        /// key entirely rather than writing null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        /// <summary>
                        /// Holds the improvement entries plus two totals. The totals are plain
                        /// settable properties, not derived from the list, so adding an entry
                        /// doesn't change them.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            /// <summary>
                            /// A null list is omitted, while an empty list is written as [].
                            /// Consumers can tell "no list" from "no entries" by whether the key is
                            /// present.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public long TotalImprovecost { get; set; }
                            public long TotalindexImprovecost { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is an int while every amount in this file is a long. Its
                                /// range is therefore int's, and it is not tied to the entry's
                                /// position in the list.
                                /// </summary>
                                public int slno { get; set; }
                                public long ImproveCost { get; set; }
                                /// <summary>
                                /// A plain string with no ShouldSerialize method. Unlike the sale
                                /// dates above, a null or "" ImproveDate is still written out: as
                                /// null or as an empty string.
                                /// </summary>
                                public string ImproveDate { get; set; }
                                public long CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }
            }

            public class Exemptionordednus542JSon
            {
                public long ExemptionGrandTotal { get; set; }
            }

            /// <summary>
            /// Pairs the two slump-sale variants with a combined figure. No code here derives
            /// CapgainonAssets_TOTSlump from the two objects it sits beside.
            /// </summary>
            public class SlumpSaleInLtcgDtlsJson
            {
                public SlumpSaleInLtcg_BEJson SlumpSaleInLtcg_BE { get; set; }
                public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }
                public long CapgainonAssets_TOTSlump { get; set; }
            }

            /// <summary>
            /// Has the same fields as SlumpSaleInLtcgJson except the last, whose JSON key is
            /// CapgainonAssets_BE instead of CapgainonAssets. Keeping these as separate classes is
            /// what gives the two variants different key names in the output.
            /// </summary>
            public class SlumpSaleInLtcg_BEJson
            {
                public long FMV11UAEii { get; set; }

                public long FMV11UAEiii { get; set; }

                public long FullConsideration { get; set; }

                public long NetWorthOfDivision { get; set; }

                public long SlumpBalance { get; set; }

                public long DeductionUnderSec54 { get; set; }

                public long CapgainonAssets_BE { get; set; }
            }

            public class SlumpSaleInLtcgJson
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
            /// Has the same shape as SaleofBondsDebntrJson but differs in null handling. Here a
            /// null DeductSec48 is dropped from the output; in SaleofBondsDebntrJson it is written
            /// as null.
            /// </summary>
            public class Saleofbondsdebntr
            {
                public long FullConsideration { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec483 DeductSec48 { get; set; }               

                public long BalanceCG { get; set; }
            }

            /// <summary>
            /// Field for field this matches Deductsec485, but they are distinct types. A value of
            /// one can't be assigned where the other is expected without copying the four amounts
            /// across.
            /// </summary>
            public class Deductsec483
            {
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long ExpOnTrans { get; set; }

                /// <summary>
                /// TotalDedn is a stored value, not the sum of the three fields above it; setting
                /// those fields leaves it unchanged.
                /// </summary>
                public long TotalDedn { get; set; }
            }

            public class SaleofBondsDebntrJson
            {
                public long FullConsideration { get; set; }

                /// <summary>
                /// No Ignore attribute, so a null DeductSec48 is serialized explicitly as null
                /// under default settings.
                /// </summary>
                public DeductSec48JSon DeductSec48 { get; set; }

                public long BalanceCG { get; set; }
            }

            /// <summary>
            /// Only the _BE detail object carries NullValueHandling.Ignore. A null
            /// Proviso112Applicabledtls is still written as null, so the two details behave
            /// differently when left unset.
            /// </summary>
            public class Proviso112ApplicableJson
            {
                public string Proviso112SectionCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112Applicabledtls_BEJson Proviso112Applicabledtls_BE { get; set; }
                public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                /// <summary>
                /// Besides the consideration and deduction fields, this carries a ForExcess gain
                /// and three tax amounts. Nothing here computes ExcessTax or the two tax fields
                /// from the others.
                /// </summary>
                public class Proviso112Applicabledtls_BEJson
                {
                    public long FullConsideration { get; set; }
                    public DeductSec48_BEJson DeductSec48 { get; set; }
                    public long CapgainonAssets { get; set; }
                    public long CapgainonAssetsForExcess { get; set; }
                    public long Tax_S1121_20 { get; set; }
                    public long Tax_S1121P_10 { get; set; }
                    public long ExcessTax { get; set; }
                }

                /// <summary>
                /// AquisitCost and ImproveCost each appear twice, plain and Indexed, and
                /// TotalDednForExcess sits beside TotalDedn. All seven are set independently.
                /// </summary>
                public class DeductSec48_BEJson
                {
                    public long AquisitCostIndexed { get; set; }
                    public long AquisitCost { get; set; }
                    public long ImproveCostIndexed { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                    public long TotalDednForExcess { get; set; }
                }

                public class Proviso112ApplicabledtlsJson
                {
                    public long FullConsideration { get; set; }

                    public DeductSec48JSon DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }
                }
            }

            /// <summary>
            /// Has the same three fields as NRISaleOfEquityShareUs112AJSon. Data moves between the
            /// two types only by copying values.
            /// </summary>
            public class SaleOfEquityShareUs112AJson
            {
                public long CapgainonAssets { get; set; }
                public long CapgainonAssetsTransferBE { get; set; }
                public long CapgainonAssetsTransferAE { get; set; }
            }

            /// <summary>
            /// Four independent long fields, none derived from another in this class.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public long BalanceCG { get; set; }

                public long LTCGWithoutBenefitTransferBEListDb { get; set; }

                public long LTCGWithoutBenefitTransferBE { get; set; }

                public long LTCGWithoutBenefitTransferAE { get; set; }
            }

            /// <summary>
            /// Holds two detail lists, each dropped from the output when null, and a total that is
            /// not computed from either list.
            /// </summary>
            public class NRIOnSec112and115JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }
                public long TotalNRIOnSec112and115 { get; set; }
                /// <summary>
                /// Ties a SectionCode to a _BE block and an _AE block. Neither block is marked
                /// Ignore, so a null block is written as null.
                /// </summary>
                public class NRIOnSec112and115DtlsJson
                {
                    public string SectionCode { get; set; }
                    public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }
                    public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                }

                /// <summary>
                /// Identical in shape to NRIOnSec112and115Dtls_BEJson. Separate types keep the two
                /// blocks apart in code, while the JSON keys inside them are the same.
                /// </summary>
                public class NRIOnSec112and115Dtls_AEJson
                {
                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }

                    public DeductSec48JSon DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }
                }

                public class NRIOnSec112and115Dtls_BEJson
                {
                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }

                    public DeductSec48JSon DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }
                }

                /// <summary>
                /// Puts the same fields in one object with its own SectionCode.
                /// NRIOnSec112and115DtlsJson instead splits them into _BE and _AE blocks.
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
            /// Mirrors SaleOfEquityShareUs112AJson exactly. The three gain fields are independent,
            /// and none is computed from the others.
            /// </summary>
            public class NRISaleOfEquityShareUs112AJSon
            {
                public long CapgainonAssets { get; set; }
                public long CapgainonAssetsTransferBE { get; set; }
                public long CapgainonAssetsTransferAE { get; set; }
            }

            /// <summary>
            /// Holds the _BE and plain variants side by side with a total that callers must keep in
            /// step; no code here adds the two together.
            /// </summary>
            public class SaleofAssetNADtlsJson
            {
                public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }

                public SaleofAssetNAJson SaleofAssetNA { get; set; }

                public long TotalCapgainonAssets { get; set; }
            }

            /// <summary>
            /// Has the same nine fields as SaleofAssetNA_BEJson. Neither its DeductSec48 nor its
            /// ExemptionOrDednUs54 object is marked Ignore, so an unset one shows up as null.
            /// </summary>
            public class SaleofAssetNAJson
            {
                public long FullValueConsdRecvUnqshr { get; set; }

                public long FairMrktValueUnqshr { get; set; }

                public long FullValueConsdSec50CA { get; set; }

                public long FullValueConsdOthUnqshr { get; set; }

                public long FullConsideration { get; set; }

                public DeductSec48JSon DeductSec48 { get; set; }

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

                public DeductSec48JSon DeductSec48 { get; set; }

                public long BalanceCG { get; set; }

                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Has both DateofAcquisition and DateofPurchase, whereas the 54ec, 54g and 54ga
            /// classes use DateofTransfer. All of these dates are unvalidated strings.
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
            /// The only deduction-claim class with AmtInvested and DateofInvestment; it has no
            /// AmtDeposited field.
            /// </summary>
            public class Deducclaimdtlsus54ec
            {
                public string DateofTransfer { get; set; }

                public long AmtInvested { get; set; }

                public string DateofInvestment { get; set; }

                public long AmtDeducted { get; set; }
            }

            /// <summary>
            /// Has the same fields as Deducclaimdtlsus54ga. Separate types change only the C# type,
            /// not the JSON produced.
            /// </summary>
            public class Deducclaimdtlsus54g
            {
                public string DateofTransfer { get; set; }

                public long CostofNewAsset { get; set; }

                public string DateofPurchase { get; set; }

                public long AmtDeposited { get; set; }

                public long AmtDeducted { get; set; }
            }

            public class Deducclaimdtlsus54ga
            {
                public string DateofTransfer { get; set; }

                public long CostofNewAsset { get; set; }

                public string DateofPurchase { get; set; }

                public long AmtDeposited { get; set; }

                public long AmtDeducted { get; set; }
            }

            /// <summary>
            /// All twelve of its properties are reference types marked Ignore, so an instance with
            /// nothing set serializes to {}. The In... objects form a grid: each bucket class lists
            /// set-off columns for other buckets but never its own, and short-term buckets carry no
            /// Ltcl columns.
            /// </summary>
            public class CurrYrLossesJSon
            {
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Totlosssetoff TotLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Lossremainsetoff LossRemainSetOff { get; set; }
            }

            /// <summary>
            /// Carries all nine set-off columns, five Stcl and four Ltcl, as do Totlosssetoff and
            /// Lossremainsetoff.
            /// </summary>
            public class Inlosssetoff
            {
                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff12_5Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }
            }

            /// <summary>
            /// Omits StclSetoff15Per and every Ltcl column. Each short-term bucket leaves out the
            /// column matching its own rate; for example, Instcg20per lacks StclSetoff20Per.
            /// </summary>
            public class Instcg15per
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                /// <summary>
                /// CurrYrCapGain is not derived here from CurrYearIncome and the set-off columns.
                /// Callers must fill it themselves, and the serializer writes whatever is stored.
                /// </summary>
                public long CurrYrCapGain { get; set; }
            }

            public class Instcg20per
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public class Instcg30per
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Follows the short-term pattern with the AppRate column as the missing one, so it
            /// carries the 15, 20, 30 and DTAA set-offs.
            /// </summary>
            public class Instcgapprate
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public class Instcgdtaarate
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Long-term buckets take all five Stcl columns but skip their own Ltcl one. Here
            /// LtclSetOff10Per is the missing column, leaving three Ltcl fields.
            /// </summary>
            public class Inltcg10per
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff12_5Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Same long-term pattern, with LtclSetOff12_5Per left out and the 10, 20 and DTAA
            /// columns present.
            /// </summary>
            public class Inltcg12_5per
            {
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
            }

            public class Inltcg20per
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff12_5Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// The last long-term bucket omits LtclSetOffDTAARate and keeps the 10, 12_5 and 20
            /// columns.
            /// </summary>
            public class Inltcgdtaarate
            {
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff12_5Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Has the same nine columns as Inlosssetoff and Lossremainsetoff. The classes share no
            /// base type, so code filling them must set each one separately.
            /// </summary>
            public class Totlosssetoff
            {
                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff12_5Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }
            }

            public class Lossremainsetoff
            {
                public long StclSetoff15Per { get; set; }

                public long StclSetoff20Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff12_5Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }
            }

            /// <summary>
            /// Nine bucket properties are dropped when null. VDATrnsfGainsUnder30Per has no
            /// attribute, so it appears as null when unset under default settings.
            /// </summary>
            public class AccruOrRecOfCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder15per ShortTermUnder15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder20per ShortTermUnder20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder30per ShortTermUnder30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderapprate ShortTermUnderAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder10per LongTermUnder10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder12_5per LongTermUnder12_5Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder20per LongTermUnder20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }

                public VDATrnsfGainsUnder30Per VDATrnsfGainsUnder30Per { get; set; }
            }

            /// <summary>
            /// Wraps a single Daterange. With DateRange left null the object serializes to {}.
            /// </summary>
            public class Shorttermunder15per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }

            public partial class Daterange
            {
                /// <summary>
                /// The four period amounts are independent longs; nothing in this class totals them
                /// or checks that they add up to any figure elsewhere.
                /// </summary>
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }
            }
        }
    }
}
