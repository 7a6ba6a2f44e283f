/*
 * Defines plain data classes that Newtonsoft.Json maps to and from the capital-gains part of a
 * nested JSON document. It covers short-term and long-term gain sections, per-transaction detail
 * records, a grid of loss rows and columns, and deduction-claim records. No member computes
 * anything: totals, balances and gains are stored exactly as a caller sets them, so keeping
 * TotalDedn consistent with its component costs, or a total consistent with its parts, is up to
 * whoever fills the objects. Reference-typed members marked NullValueHandling.Ignore drop out of
 * the JSON when null, while every long member is always written and defaults to 0. JSON keys are
 * the C# property names unchanged, so renaming a property changes the wire format.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            public partial class ShortTermCapGainJSon
            {
                /// <summary>
                /// When UnutilizedCg is null, its key is left out of the output rather than written
                /// as null. On reading, a JSON null for it leaves the property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                /// <summary>
                /// Plain long amounts have no null handling. They are written even when 0, a
                /// missing key on input leaves 0, and a JSON null for any of them makes Newtonsoft
                /// throw when it converts the value to Int64.
                /// </summary>
                public long AmtDeemedStcg { get; set; }
                public long TotalAmtDeemedStcg { get; set; }
                public long PassThrIncNatureSTCG { get; set; }
                /// <summary>
                /// The 15Per, 30Per and AppRate amounts are stored beside PassThrIncNatureSTCG as
                /// separate values, and nothing here checks that they add up to it.
                /// </summary>
                public long PassThrIncNatureSTCG15Per { get; set; }
                public long PassThrIncNatureSTCG30Per { get; set; }
                public long PassThrIncNatureSTCGAppRate { get; set; }

                /// <summary>
                /// The same NRICgDTAAJson type is also used by the long-term section, so a change
                /// to it affects both sections.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }

                /// <summary>
                /// The not-taxable and taxable DTAA totals are independent fields and are not
                /// derived from NRICgDTAA.
                /// </summary>
                public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                public long TotalAmtTaxUsDTAAStcg { get; set; }
                /// <summary>
                /// TotalSTCG is only stored. Setting the component amounts above does not update
                /// it.
                /// </summary>
                public long TotalSTCG { get; set; }

                /// <summary>
                /// Pairs a section code string with an optional details object. MFSectionCode is
                /// written as-is and is not checked against any list of codes.
                /// </summary>
                public class EquityMFonSTTJSon
                {
                    /// <summary>
                    /// This property has no Ignore attribute, so a null string is written as an
                    /// explicit JSON null rather than omitted.
                    /// </summary>
                    public string MFSectionCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }

                    /// <summary>
                    /// The result fields are stored separately from the inputs. For example,
                    /// FullConsideration 1000 with DeductSec48.TotalDedn 600 does not make
                    /// BalanceCG 400 unless the caller sets it.
                    /// </summary>
                    public class EquityMFonSTTDtlsJSon
                    {
                        public long FullConsideration { get; set; }

                        /// <summary>
                        /// The short name DeductSec48JSon resolves to the class declared directly
                        /// in ITRJSon, because C# searches the enclosing type scopes outward.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// Short-term land and building sale. A class of the same name is nested in
                /// LongTermCapGainJSon. Inside each section the short name resolves to that
                /// section's own nested class, and the long-term version adds AquisitCostIndex.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    /// <summary>
                    /// A null list omits the key. An empty list is still written as [], because
                    /// Ignore applies only to null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }

                    /// <summary>
                    /// One transaction. FullConsideration, PropertyValuation and
                    /// FullConsideration50C are all kept, and nothing here chooses which one a gain
                    /// is based on.
                    /// </summary>
                    public class SaleofLandBuildDtlsJSon
                    {
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        public long ExpOnTrans { get; set; }
                        /// <summary>
                        /// TotalDedn is not summed from AquisitCost, ImproveCost and ExpOnTrans.
                        /// Costs 500, 100 and 20 leave it at 0 until 620 is set.
                        /// </summary>
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }

                        /// <summary>
                        /// The exemption object and the transfer details are optional and are
                        /// omitted when null. CapgainonAssets is a separate stored figure between
                        /// them.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }

                /// <summary>
                /// Holds three stored amounts. The long-term counterpart Slumpsaleinltcg adds
                /// SlumpBalance and DeductionUnderSec54.
                /// </summary>
                public class SlumpSaleInStcgJSon
                {
                    public long FullConsideration { get; set; }
                    public long NetWorthOfDivision { get; set; }
                    public long CapgainonAssets { get; set; }
                }
            }

            /// <summary>
            /// A four-figure deduction block. Deductsec481 to Deductsec486 repeat exactly these
            /// property names, so they produce identical JSON. As separate types they cannot be
            /// assigned to one another, so moving data between them needs field-by-field copying.
            /// </summary>
            public class DeductSec48JSon
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Two amounts kept apart by whether STT was paid. Both are always written.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public long NRItaxSTTPaid { get; set; }
                public long NRItaxSTTNotPaid { get; set; }
            }

            /// <summary>
            /// The five consideration fields also appear in SaleOnOtherAssetsJSon,
            /// SaleofAssetNAJSon and Nrionsec112and115dtlsJson. In every case they are stored
            /// independently, with no rule linking FullConsideration to the other four.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }

                /// <summary>
                /// The JSON key comes from the property name DeductSec48, so the type name
                /// Deductsec481 never appears in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }

                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            public class Deductsec481
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Same shape as NRISecur115ADJSon plus DeemedSTCGDeprAsset and an optional exemption
            /// block.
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

                /// <summary>
                /// Here the key ExemptionOrDednUs54 is bound to Exemptionordednus541, while the
                /// land and building records and SaleofAssetNAJSon bind the same key to
                /// ExemptionOrDednUs54JSon. Which type to construct depends on the parent being
                /// filled.
                /// </summary>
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
            /// Holds a list of code and amount pairs plus a grand total. ExemptionGrandTotal is not
            /// summed from the list: two entries of 300 and 200 leave it at 0 unless the caller
            /// sets 500.
            /// </summary>
            public class Exemptionordednus541
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                public long ExemptionGrandTotal { get; set; }

                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// A free-form string with no Ignore attribute, so a null code is written as
                    /// JSON null. Duplicate codes in the list are not rejected.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }

            /// <summary>
            /// Groups optional long-term sub-sections, each omitted when null, followed by
            /// always-written amounts. Unlike the short-term section, it also carries a flag string
            /// next to UnutilizedCg.
            /// </summary>
            public class LongTermCapGainJSon
            {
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
                /// Nothing ties this flag to whether UnutilizedCg is set. A null flag is written as
                /// JSON null, while a null UnutilizedCg is omitted.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                public long AmtDeemedLtcg { get; set; }
                public long TotalAmtDeemedLtcg { get; set; }
                public long PassThrIncNatureLTCG { get; set; }
                /// <summary>
                /// The Us112A, 10Per and 20Per amounts are kept next to PassThrIncNatureLTCG
                /// without any sum check.
                /// </summary>
                public long PassThrIncNatureLTCGUs112A { get; set; }
                public long PassThrIncNatureLTCG10Per { get; set; }
                public long PassThrIncNatureLTCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }

                public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                public long TotalAmtTaxUsDTAALtcg { get; set; }

                /// <summary>
                /// TotalLTCG is stored as given and is not recomputed from the sub-sections.
                /// </summary>
                public long TotalLTCG { get; set; }

                /// <summary>
                /// Long-term land and building sale. It shadows the short-term class of the same
                /// name and differs from it by AquisitCostIndex.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    public class SaleofLandBuildDtlsJson
                    {
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        /// <summary>
                        /// AquisitCostIndex is stored alongside AquisitCost. Nothing here derives
                        /// one from the other.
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
                    }
                }
            }

            /// <summary>
            /// Carries only a grand total, with no detail list.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public long ExemptionGrandTotal { get; set; }
            }

            /// <summary>
            /// Extends the short-term slump-sale shape with SlumpBalance and DeductionUnderSec54.
            /// All five figures are set independently.
            /// </summary>
            public class Slumpsaleinltcg
            {
                public long FullConsideration { get; set; }
                public long NetWorthOfDivision { get; set; }
                public long SlumpBalance { get; set; }
                public long DeductionUnderSec54 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Unlike most sale records here, it has no CapgainonAssets field and ends at
            /// BalanceCG.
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
            /// Same code-plus-details pattern as EquityMFonSTTJSon. The code string is written as
            /// JSON null when unset, while null details are omitted.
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

                /// <summary>
                /// Uses Deductsec484, which has the same four fields as the other deduction types
                /// but is a distinct type.
                /// </summary>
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
            /// A single-value wrapper, written as an object with one key, for example
            /// {"CapgainonAssets":0} when left at its default.
            /// </summary>
            public class Saleofequityshareus112a
            {
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Holds only BalanceCG, written as 0 when not set.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public long BalanceCG { get; set; }
            }

            /// <summary>
            /// A list of detail records, each tagged with its own SectionCode. Several entries may
            /// share a code, because nothing here checks for duplicates.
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
            /// Same single-field shape as Saleofequityshareus112a but a separate type, so the two
            /// are not interchangeable.
            /// </summary>
            public class NRISaleOfEquityShareUs112AJSon
            {
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Like SaleOnOtherAssetsJSon without LossSec94of7Or94of8 and DeemedSTCGDeprAsset, and
            /// its exemption block is typed ExemptionOrDednUs54JSon.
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
            /// Dates are plain strings with no parsing or format check, so whatever text is set is
            /// written unchanged, and null dates are written as JSON null. This record has
            /// DateofAcquisition where the other claim records have DateofTransfer.
            /// </summary>
            public class Deducclaimdtlsus54d
            {
                public string DateofAcquisition { get; set; }
                public long CostofNewLandBuilding { get; set; }
                public string DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }
                public long AmtDeducted { get; set; }
            }

            public class Deducclaimdtlsus54ec
            {
                public string DateofTransfer { get; set; }
                public long AmtInvested { get; set; }
                public string DateofInvestment { get; set; }
                public long AmtDeducted { get; set; }
            }

            /// <summary>
            /// Deducclaimdtlsus54g and Deducclaimdtlsus54ga have identical fields but remain
            /// separate types.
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
            /// A grid of ten optional rows, each omitted when null. Each In row lacks the column
            /// named after its own bucket. The short-term rows carry only Stcl columns, while the
            /// long-term rows carry all four Stcl columns plus the two Ltcl columns other than
            /// their own. InLossSetOff, TotLossSetOff and LossRemainSetOff carry all seven columns.
            /// </summary>
            public class CurrYrLossesJSon
            {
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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg10per InLtcg10Per { get; set; }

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
            /// Has the same seven columns as Totlosssetoff and Lossremainsetoff, in the same order.
            /// </summary>
            public class Inlosssetoff
            {
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }
            }

            /// <summary>
            /// Row shape: CurrYearIncome, three Stcl columns and CurrYrCapGain. There is no
            /// StclSetoff15Per column, and CurrYrCapGain is not computed from the others.
            /// </summary>
            public class Instcg15per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Mirrors Instcg15per, but it has StclSetoff15Per and no StclSetoff30Per column.
            /// </summary>
            public class Instcg30per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Lacks the StclSetoffAppRate column and keeps the other three Stcl columns.
            /// </summary>
            public class Instcgapprate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Lacks the StclSetoffDTAARate column and keeps the other three Stcl columns.
            /// </summary>
            public class Instcgdtaarate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// A long-term row: all four Stcl columns, then LtclSetOff20Per and LtclSetOffDTAARate.
            /// There is no LtclSetOff10Per column.
            /// </summary>
            public class Inltcg10per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Same pattern, with LtclSetOff10Per present and LtclSetOff20Per absent.
            /// </summary>
            public class Inltcg20per
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Same pattern, with LtclSetOffDTAARate absent.
            /// </summary>
            public class Inltcgdtaarate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Not summed from the rows. Instcgapprate.StclSetoff30Per of 100 and
            /// Inltcg10per.StclSetoff30Per of 50 leave this StclSetoff30Per at 0 until the caller
            /// sets 150.
            /// </summary>
            public class Totlosssetoff
            {
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }
            }

            /// <summary>
            /// Also stored as given. No relation to InLossSetOff or TotLossSetOff is enforced.
            /// </summary>
            public class Lossremainsetoff
            {
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }
            }

            /// <summary>
            /// Seven optional buckets, each omitted when null, split into four short-term and three
            /// long-term in the same 15/30/AppRate/DTAA and 10/20/DTAA pattern as the loss rows.
            /// </summary>
            public class AccruOrRecOfCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder15per ShortTermUnder15Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder30per ShortTermUnder30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderapprate ShortTermUnderAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder10per LongTermUnder10Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder20per LongTermUnder20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }
            }
        }
    }
}
