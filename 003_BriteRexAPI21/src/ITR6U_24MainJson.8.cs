/*
 * Defines the shapes that Newtonsoft.Json turns into nested JSON objects under
 * ITR6U_24MainJson.ITRJSon, and reads back from JSON. Every key takes its C# property name as
 * written, because no JsonProperty attribute here sets a name. Most classes only carry long
 * values, strings or lists. Their output is controlled in two ways. Reference-typed children
 * marked NullValueHandling.Ignore drop out of the JSON when null. The ShouldSerialize methods drop
 * empty date strings. Value-typed long, int and double properties have no such guard, so they are
 * always written, as 0 when never set.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using BriteRex.API21;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon {
            public partial class LongTermCapGainJSon
            {
                public partial class SaleofLandBuildJson
                {
                    public partial class SaleofLandBuildDtlsJson
                    {
                        /// <summary>
                        /// Newtonsoft finds this method by its ShouldSerialize-plus-property-name
                        /// pattern and asks it before writing DateofPurchase. Returning false
                        /// leaves the key out of the output entirely. It only affects writing;
                        /// reading JSON still fills the property if the key is present.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            // The if/else equals !string.IsNullOrEmpty(DateofPurchase). A null or
                            // "" value is omitted, while a whitespace-only string such as " "
                            // still counts as present and is written.
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else
                                return true;
                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Same pattern as the purchase-date check: a null or empty DateofSale is
                        /// left out of the JSON, and any other string, including whitespace, is
                        /// written as is.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// These long amounts have no null state, so they are written even when
                        /// unset, for example "FullConsideration": 0. Nothing here derives
                        /// TotalDedn, Balance or CapgainonAssets from the other fields; whatever
                        /// the caller assigns is emitted unchanged.
                        /// </summary>
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        /// <summary>
                        /// Unlike the two properties marked Ignore below, this one carries no
                        /// per-property null handling. A null value therefore follows the
                        /// serializer settings in use rather than being dropped here.
                        /// </summary>
                        public CostOfImprovementsJson CostOfImprovements { get; set; }
                        public long AquisitCostIndex { get; set; }
                        public long ExpOnTrans { get; set; }
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }
                        /// <summary>
                        /// When this is null the key is dropped, so the JSON can omit the whole
                        /// exemption block while still carrying all the long amounts above.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }

                        /// <summary>
                        /// Omitted when null, in the same way as the exemption block above.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        /// <summary>
                        /// Wraps the improvement rows in an object, so the JSON nests them as
                        /// CostOfImprovements.CostOfImprovementsDtls rather than as a bare array.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            /// <summary>
                            /// A null list is dropped, but an empty list is not null and is still
                            /// written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            /// <summary>
                            /// One improvement row. Its ImproveCost is separate from the parent's
                            /// ImproveCost, and nothing here sums the rows into that parent value.
                            /// </summary>
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// The only int in the row; the amounts are long. Row order in the
                                /// JSON array follows list order, not slno, since nothing here
                                /// sorts by it.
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
            /// <summary>
            /// Holds a single long total with no children, so it always serializes as one key, with
            /// 0 when unset.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public long ExemptionGrandTotal { get; set; }
            }
            /// <summary>
            /// Every member is a plain long, so all seven keys are always written. SlumpBalance and
            /// CapgainonAssets are stored as given and are not computed from the others.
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
            /// FullConsideration and BalanceCG are always written. The DeductSec48 object is
            /// written only when it has been assigned.
            /// </summary>
            public class Saleofbondsdebntr
            {
                public long FullConsideration { get; set; }
                /// <summary>
                /// The JSON key is DeductSec48, the property name, not the class name Deductsec483.
                /// Several classes below expose a property with this same key backed by a different
                /// class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec483 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
            }
            /// <summary>
            /// One of four separate classes, Deductsec483, 484, 485 and 486, that have identical
            /// members and produce identical JSON. Editing one does not change the others, so a
            /// shape change has to be repeated in each.
            /// </summary>
            public class Deductsec483
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Pairs a section code string with an optional details object. The code string has no
            /// ShouldSerialize guard, so a null code follows the serializer's settings instead of
            /// being skipped.
            /// </summary>
            public class Proviso112applicable
            {
                /// <summary>
                /// Declared with set before get. The order of accessors has no effect on
                /// serialization.
                /// </summary>
                public string Proviso112SectionCode { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112applicabledtls Proviso112Applicabledtls { set; get; }
            }
            /// <summary>
            /// Shares the FullConsideration, DeductSec48 and BalanceCG layout with
            /// Saleofbondsdebntr, but uses its own deduction class, Deductsec484.
            /// </summary>
            public class Proviso112applicabledtls
            {
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec484 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
            }
            /// <summary>
            /// Same four long members as Deductsec483. It is kept as a distinct type, so either one
            /// can change without affecting the other.
            /// </summary>
            public class Deductsec484
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Holds one always-written long. NRISaleOfEquityShareUs112AJSon further down has the
            /// same single member as a separate class.
            /// </summary>
            public class Saleofequityshareus112a
            {
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Holds a single always-written long named BalanceCG.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public long BalanceCG { get; set; }
            }
            /// <summary>
            /// Only a list wrapper, so when the list is null and therefore ignored, this object
            /// serializes as {}.
            /// </summary>
            public class NRIOnSec112and115JSon
            {
                /// <summary>
                /// A null list is left out; an empty list still appears as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Nrionsec112and115dtlsJson> NRIOnSec112and115Dtls { get; set; }

                /// <summary>
                /// One row in the list. SectionCode is a string with no null guard, while the five
                /// long amounts before DeductSec48 are always emitted.
                /// </summary>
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
            /// <summary>
            /// The third copy of the four-member deduction shape. It is the one used by the rows of
            /// NRIOnSec112and115Dtls.
            /// </summary>
            public class Deductsec485
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// Holds a single always-written long. It stays a separate type from
            /// Saleofequityshareus112a even though both have the same shape.
            /// </summary>
            public class NRISaleOfEquityShareUs112AJSon
            {
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Has the same five amounts as the NRI detail row, plus an optional exemption object
            /// and a final CapgainonAssets. Both nested objects are dropped when null.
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
                /// <summary>
                /// Uses the same exemption class as SaleofLandBuildDtlsJson, so a change to that
                /// class affects both outputs.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// The fourth copy of the deduction shape, used only by SaleofAssetNAJSon.
            /// </summary>
            public class Deductsec486
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Dates are plain strings and carry no ShouldSerialize guard. Unlike the land-sale
            /// dates, a null date here follows the serializer's null setting and is not dropped by
            /// this class.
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
            /// Has four members: two date strings and two long amounts. No relation between
            /// AmtInvested and AmtDeducted is enforced here.
            /// </summary>
            public class Deducclaimdtlsus54ec
            {
                public string DateofTransfer { get; set; }
                public long AmtInvested { get; set; }
                public string DateofInvestment { get; set; }
                public long AmtDeducted { get; set; }
            }
            /// <summary>
            /// Same members as Deducclaimdtlsus54ga: DateofTransfer, CostofNewAsset,
            /// DateofPurchase, AmtDeposited and AmtDeducted. The two are distinct types, so they
            /// can diverge independently.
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
            /// Identical in members and in JSON shape to Deducclaimdtlsus54g.
            /// </summary>
            public class Deducclaimdtlsus54ga
            {
                public string DateofTransfer { get; set; }
                public long CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public long AmtDeposited { get; set; }
                public long AmtDeducted { get; set; }
            }
            /// <summary>
            /// Groups ten optional sub-objects, each dropped when null. A caller can therefore fill
            /// only the rows it needs, and the JSON contains just those keys.
            /// </summary>
            public class CurrYrLossesJSon
            {
                /// <summary>
                /// Each of the ten children below is a separate class with its own column list. A
                /// property added to one is not added to the others.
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
            /// Lists the seven set-off columns: four Stcl ones and three Ltcl ones. Totlosssetoff
            /// and Lossremainsetoff use exactly the same seven names.
            /// </summary>
            public class Inlosssetoff
            {
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long LtclSetOff10Per { set; get; }
                public long LtclSetOff20Per { set; get; }
                public long LtclSetOffDTAARate { set; get; }
            }
            /// <summary>
            /// Carries CurrYearIncome and CurrYrCapGain plus the Stcl columns other than
            /// StclSetoff15Per. That column appears only in the classes for the other rows.
            /// </summary>
            public class Instcg15per
            {
                public long CurrYearIncome { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long CurrYrCapGain { set; get; }
                
            }
            /// <summary>
            /// Same pattern as Instcg15per, except the column left out is StclSetoff30Per and
            /// StclSetoff15Per is present instead.
            /// </summary>
            public class Instcg30per
            {
                public long CurrYearIncome { set; get; }
                public long StclSetoff15Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long CurrYrCapGain { set; get; }
               
            }
            /// <summary>
            /// Leaves out StclSetoffAppRate and keeps the other three Stcl columns alongside
            /// CurrYearIncome and CurrYrCapGain.
            /// </summary>
            public class Instcgapprate
            {
                public long CurrYearIncome { set; get; }
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long CurrYrCapGain { set; get; }
               
            }
            /// <summary>
            /// Leaves out StclSetoffDTAARate, so it keeps the 15Per, 30Per and AppRate Stcl
            /// columns.
            /// </summary>
            public class Instcgdtaarate
            {
                public long CurrYearIncome { set; get; }
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long CurrYrCapGain { set; get; }
               
            }
            /// <summary>
            /// Carries all four Stcl columns plus the Ltcl columns other than LtclSetOff10Per, for
            /// eight longs in total.
            /// </summary>
            public class Inltcg10per
            {
                public long CurrYearIncome { set; get; }
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long LtclSetOff20Per { set; get; }
                public long LtclSetOffDTAARate { set; get; }
                public long CurrYrCapGain { set; get; }
               
            }
            /// <summary>
            /// Mirrors Inltcg10per, but leaves out LtclSetOff20Per and keeps LtclSetOff10Per.
            /// </summary>
            public class Inltcg20per
            {
                public long CurrYearIncome { set; get; }
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long LtclSetOff10Per { set; get; }
                public long LtclSetOffDTAARate { set; get; }
                public long CurrYrCapGain { set; get; }
            }
            /// <summary>
            /// Leaves out LtclSetOffDTAARate and keeps both LtclSetOff10Per and LtclSetOff20Per
            /// with the four Stcl columns.
            /// </summary>
            public class Inltcgdtaarate
            {
                public long CurrYearIncome { set; get; }
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long LtclSetOff10Per { set; get; }
                public long LtclSetOff20Per { set; get; }
                public long CurrYrCapGain { set; get; }
            }
            /// <summary>
            /// Has the same seven column names as Inlosssetoff. It is still a separate type, and
            /// nothing here sums the per-row values into it.
            /// </summary>
            public class Totlosssetoff
            {
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long LtclSetOff10Per { set; get; }
                public long LtclSetOff20Per { set; get; }
                public long LtclSetOffDTAARate { set; get; }
            }
            /// <summary>
            /// Another separate copy of the seven-column layout. Its values are whatever the caller
            /// assigns; no subtraction from Totlosssetoff happens here.
            /// </summary>
            public class Lossremainsetoff
            {
                public long StclSetoff15Per { set; get; }
                public long StclSetoff30Per { set; get; }
                public long StclSetoffAppRate { set; get; }
                public long StclSetoffDTAARate { set; get; }
                public long LtclSetOff10Per { set; get; }
                public long LtclSetOff20Per { set; get; }
                public long LtclSetOffDTAARate { set; get; }
            }

            /// <summary>
            /// Has eight children. The first seven are dropped when null, and each wraps a
            /// DateRange object of five long buckets.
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
                /// <summary>
                /// This is the only child without NullValueHandling.Ignore. When it is unset, its
                /// key follows the serializer's global null setting instead of always being omitted
                /// like its siblings.
                /// </summary>
                public VDATrnsfGainsUnder30Per VDATrnsfGainsUnder30Per { get; set; }
            }
                
            /// <summary>
            /// Only a wrapper around DateRange. When DateRange is null and ignored, this object is
            /// written as {}.
            /// </summary>
            public class Shorttermunder15per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }

            /// <summary>
            /// Holds five long buckets named by the property names below. All five are always
            /// written, and nothing here totals them.
            /// </summary>
            public class Daterange
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// Uses Daterange1, which has the same five members as Daterange, so the JSON under
            /// both keys has the same shape.
            /// </summary>
            public class Shorttermunder30per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }

            /// <summary>
            /// Each DateRange class from Daterange to Daterange7 is a separate type with the same
            /// five members. A renamed key has to be changed in all eight to keep the outputs
            /// alike.
            /// </summary>
            public class Daterange1
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Shorttermunderapprate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }

            public class Daterange2
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Shorttermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }

            public class Daterange3
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Longtermunder10per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange4 DateRange { get; set; }
            }

            public class Daterange4
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Longtermunder20per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }

            public class Daterange5
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            public class Longtermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }

            /// <summary>
            /// The last of the duplicated five-bucket classes that sit under the AccruOrRecOfCGJSon
            /// children marked Ignore.
            /// </summary>
            public class Daterange6
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// Wraps Daterange7 under the key DateRange, like the other wrappers. The parent's
            /// reference to this wrapper is the one without a null-ignore attribute.
            /// </summary>
            public class VDATrnsfGainsUnder30Per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange7 DateRange { get; set; }
            }

            public class Daterange7
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Pairs a row list with eight long totals. The totals are set by the caller and are
            /// not computed from the rows here.
            /// </summary>
            public class Schedule112AJSon
            {
                /// <summary>
                /// A null row list is omitted, while the eight totals below are always emitted, as
                /// 0 if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
            }
            /// <summary>
            /// One share or unit row. Strings identify the holding, doubles carry per-unit figures,
            /// and longs carry totals.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                public string ShareOnOrBefore { get; set; }
               
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                /// <summary>
                /// Unit counts and per-unit prices are double, so they can carry fractions, for
                /// example 12.5 units at 100.25, and are written as JSON decimals.
                /// </summary>
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                /// <summary>
                /// Totals are long, so they serialize as whole numbers. No multiplication of
                /// NumSharesUnits by SalePricePerShareUnit into TotSaleValue happens in this class.
                /// </summary>
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelower6and11 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }

            }
            /// <summary>
            /// Same layout as Schedule112AJSon, with an optional row list and eight always-written
            /// long totals, but with 115AD-suffixed key names.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJSon> Schedule115ADDtls { get; set; }
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
               
            }
            /// <summary>
            /// Same members and types as Schedule112ADtlsJSon, defined as a separate class, so the
            /// two row formats can change independently.
            /// </summary>
            public class Schedule115ADDtlsJSon
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelower6and11 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }

            }

            /// <summary>
            /// Pairs an optional row list with two always-written long totals. Those totals are not
            /// summed from the rows here.
            /// </summary>
            public class ScheduleVDAJson
            {
                /// <summary>
                /// Omitted when null; written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncCapGain { get; set; }
                public long TotIncBusiness { get; set; }

                /// <summary>
                /// One row of dates, a head string and three long amounts. IncomeFromVDA is stored
                /// as assigned and is not derived from ConsidReceived minus AcquisitionCost.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Dates are strings, so their format is whatever the caller supplies. Unlike
                    /// the land-sale dates, null or empty values have no ShouldSerialize guard
                    /// here.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }
        }
    }
}
