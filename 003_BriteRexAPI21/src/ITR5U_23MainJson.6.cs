/*
 * Defines nested data classes that Newtonsoft.Json reads from and writes to JSON. They hold
 * figures for long-term gains, deduction claims, a loss set-off grid, accrual date ranges,
 * exemption lists and per-security detail schedules. Apart from a few ShouldSerialize methods,
 * they contain no logic: every value is set by whatever code builds the object, and no total here
 * is computed from its parts. Three rules decide the output shape. Long fields are always written,
 * properties marked NullValueHandling.Ignore are dropped when null, and the ShouldSerialize
 * methods drop empty strings or a zero share count. Under the default contract resolver, each
 * property name becomes its JSON key exactly as spelled.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class LongTermCapGainJson
                    {
                        /// <summary>
                        /// NRICgDTAA is left out of the output when null. The three totals below
                        /// are plain longs, so with default settings they are always written, as 0
                        /// if never set. Nothing in this class adds them up from the nested
                        /// sections.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                        public long TotalAmtTaxUsDTAALtcg { get; set; }
                        public long TotalLTCG { get; set; }

                    

                        /// <summary>
                        /// Holds seven independent whole-number amounts and no nested objects. No
                        /// value is derived from another inside the class, so CapgainonAssets stays
                        /// consistent with the other six only if the caller sets it that way.
                        /// </summary>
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

                        /// <summary>
                        /// Shares the FullConsideration, DeductSec48 and BalanceCG trio with
                        /// Proviso112ApplicabledtlsJson and NRIOnSec112and115DtlsJson. DeductSec48
                        /// has no Ignore attribute, so under default settings a null value is
                        /// written as a JSON null rather than left out.
                        /// </summary>
                        public class SaleofBondsDebntrJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }            

                        /// <summary>
                        /// Pairs a free-text section code with one detail object. The code string
                        /// is not checked against any list here, and a null detail object is
                        /// written as null.
                        /// </summary>
                        public class Proviso112ApplicableJson
                        {
                            public string Proviso112SectionCode { get; set; }
                            public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                            public class Proviso112ApplicabledtlsJson
                            {
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                        }

                        /// <summary>
                        /// This class and NRISaleOfEquityShareUs112AJson have the same single long
                        /// field. They are kept as separate types, so each produces an identical
                        /// JSON object, and only the key under which it sits tells them apart.
                        /// </summary>
                        public class SaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }

                        public class NRIProvisoSec48Json
                        {
                            public long BalanceCG { get; set; }
                        }

                        /// <summary>
                        /// Wraps a list of entries, each tagged by its own SectionCode string. The
                        /// list property has no Ignore attribute, so an empty list is written as []
                        /// and a null list as null.
                        /// </summary>
                        public class NRIOnSec112and115Json
                        {
                            public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                            public class NRIOnSec112and115DtlsJson
                            {
                                public string SectionCode { get; set; }
                                /// <summary>
                                /// These four consideration fields also appear, with the same
                                /// names, in SaleofAssetNAJson. They are separate properties with
                                /// no link to FullConsideration, so setting them does not change
                                /// it.
                                /// </summary>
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

                        /// <summary>
                        /// Combines the consideration fields of NRIOnSec112and115DtlsJson with an
                        /// exemption block and a final CapgainonAssets figure. Unlike the land and
                        /// building entries, its ExemptionOrDednUs54 has no Ignore attribute, so a
                        /// missing block appears as null instead of vanishing.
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

                        public class SaleofLandBuildJson
                        {
                            /// <summary>
                            /// Holds one entry per transfer. The property has no Ignore attribute,
                            /// so a null list is written as null and an empty list as [].
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Newtonsoft.Json finds ShouldSerializeDateofPurchase by naming
                                /// convention and calls it before writing DateofPurchase; returning
                                /// false drops the key. String.IsNullOrEmpty treats both null and
                                /// "" as empty, so both are dropped, but a single space " " is
                                /// still written.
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
                                /// Follows the same rule as DateofPurchase. An entry with no sale
                                /// date string gets no DateofSale key at all, rather than null or
                                /// an empty string.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (String.IsNullOrEmpty(DateofSale))
                                        return false;
                                    else
                                        return true;
                                }
                                /// <summary>
                                /// The amounts from here to CapgainonAssets are independent
                                /// auto-properties. For example, Balance is not set from
                                /// FullConsideration and TotalDedn, and TotalDedn is not filled
                                /// from the cost fields, so the caller must keep them in step.
                                /// </summary>
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                public long AquisitCostIndex { get; set; }
                                /// <summary>
                                /// ImproveCost at this level is a single amount, separate from the
                                /// itemised CostOfImprovements list below. The class does not check
                                /// that the list entries add up to it.
                                /// </summary>
                                public long ImproveCost { get; set; }
                                public CostOfImprovementsJson CostOfImprovements { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                /// <summary>
                                /// Omitted when null, so an entry with no exemption block has no
                                /// ExemptionOrDednUs54 key. SaleofAssetNAJson behaves differently:
                                /// there the same type is written as null.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }


                                public long CapgainonAssets { get; set; }

                                /// <summary>
                                /// Has no Ignore attribute, so an entry without this object
                                /// serializes TrnsfImmblPrprty as null under default settings.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                                public class CostOfImprovementsJson
                                {
                                    /// <summary>
                                    /// The item list is dropped when null. The CostOfImprovements
                                    /// property on the parent has no Ignore attribute, though, so a
                                    /// null object still writes CostOfImprovements: null, and an
                                    /// object whose list is null writes as {}.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        /// <summary>
                                        /// slno is an int, and its lowercase name becomes the JSON
                                        /// key as written. ImproveDate is a plain string with no
                                        /// format check or ShouldSerialize, so a null date is
                                        /// written as null.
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
                    /// Each claim list is dropped from the output when null, so only the kinds that
                    /// were filled in appear. An empty but non-null list is still written as [].
                    /// TotDeductClaim is a separate long that is always written, and it is not
                    /// summed from the lists here.
                    /// </summary>
                    public class DeducClaimInfoJson
                    {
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
                        public long TotDeductClaim { get; set; }
                        public string DeductPAN { get; set; }
                        /// <summary>
                        /// Removes DeductPAN from the output when it is null or empty, using the
                        /// same ShouldSerialize convention as the land and building dates.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            if (String.IsNullOrEmpty(DeductPAN))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Five claim types (54, 54B, 54F, 54G, 54GA) share one shape: a transfer
                        /// date, a cost, a purchase date, a deposited amount and a deducted amount.
                        /// They differ only in the name of the cost field. Their date strings have
                        /// no ShouldSerialize method, so a null date is written as null rather than
                        /// omitted.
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
                            public long AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Uses DateofAcquisition where its sibling classes use DateofTransfer. The
                        /// JSON key differs too, so this type's data cannot be read into the
                        /// sibling classes or the reverse without losing that field.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {
                            public string DateofAcquisition { get; set; }
                            public long CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }            

                        /// <summary>
                        /// Has no deposit field: an invested amount and an investment date take the
                        /// place of the cost, purchase date and deposit used by the other classes.
                        /// DeducClaimDtlsUs115FJson has exactly these four fields as well.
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
                        public class DeducClaimDtlsUs54GJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        public class DeducClaimDtlsUs54GAJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }

                        public class DeducClaimDtlsUs115FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                    }

                    /// <summary>
                    /// Lays out a grid. Each In… row records a current-year amount, the set-off
                    /// columns it may take, and a resulting figure, followed by a totals row and a
                    /// remaining row. Every member is an object without an Ignore attribute, so any
                    /// left null is written as null under default settings.
                    /// </summary>
                    public class CurrYrLossesJson
                    {


                        public InLossSetOffJson InLossSetOff { get; set; }

                        public InStcg15PerJson InStcg15Per { get; set; }

                        public InStcg30PerJson InStcg30Per { get; set; }

                        public InStcgAppRateJson InStcgAppRate { get; set; }

                        public InStcgDTAARateJson InStcgDTAARate { get; set; }

                        public InLtcg10PerJson InLtcg10Per { get; set; }

                        public InLtcg20PerJson InLtcg20Per { get; set; }

                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }

                        public TotLossSetOffJson TotLossSetOff { get; set; }

                        public LossRemainSetOffJson LossRemainSetOff { get; set; }

                        /// <summary>
                        /// Carries all seven set-off columns, with no CurrYearIncome or
                        /// CurrYrCapGain. TotLossSetOffJson and LossRemainSetOffJson have the same
                        /// seven fields.
                        /// </summary>
                        public class InLossSetOffJson
                        {

                            /// <summary>
                            /// Short-term names are spelled Setoff while long-term names are
                            /// spelled SetOff. Each property name is the JSON key, so this casing
                            /// must stay exactly as written for the output keys to remain the same.
                            /// </summary>
                            public long StclSetoff15Per { get; set; }


                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }

                            public long LtclSetOff20Per { get; set; }

                            public long LtclSetOffDTAARate { get; set; }


                        }

                        /// <summary>
                        /// Each short-term row leaves out the column named after itself. This 15Per
                        /// row has the 30Per, AppRate and DTAARate short-term columns but no
                        /// StclSetoff15Per, and it has no long-term columns at all. The other three
                        /// short-term rows follow the same pattern.
                        /// </summary>
                        public class InStcg15PerJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                        }
                        
                        public class InStcg30PerJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                        }

                        public class InStcgAppRateJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                        }

                        public class InStcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Each long-term row takes all four short-term columns, plus the two
                        /// long-term columns other than its own. Here that means LtclSetOff20Per
                        /// and LtclSetOffDTAARate, with no LtclSetOff10Per.
                        /// </summary>
                        public class InLtcg10PerJson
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
                        /// Follows the same pattern for the 20Per row: it has LtclSetOff10Per and
                        /// LtclSetOffDTAARate, with no LtclSetOff20Per.
                        /// </summary>
                        public class InLtcg20PerJson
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

                        public class InLtcgDTAARateJson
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
                        /// The totals row is not computed from the rows above. The caller sets each
                        /// of the seven columns, and the class does no cross-check against the row
                        /// values.
                        /// </summary>
                        public class TotLossSetOffJson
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
                        /// Has the same seven fields as TotLossSetOffJson. It exists as a separate
                        /// type so the two rows serialize under their own keys.
                        /// </summary>
                        public class LossRemainSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }

                            public long LtclSetOff20Per { get; set; }

                            public long LtclSetOffDTAARate { get; set; }
                        }

                      }

                    /// <summary>
                    /// Groups eight wrappers, each holding only a DateRangeJson. The wrapper types
                    /// differ only by name, so their JSON shape is identical and only the parent
                    /// key tells them apart.
                    /// </summary>
                    public class AccruOrRecOfCGJson
                    {
                        public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }

                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }

                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }

                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }

                        public LongTermUnder10PerJson LongTermUnder10Per { get; set; }

                        public LongTermUnder20PerJson LongTermUnder20Per { get; set; }

                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }

                        public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

                        public class ShortTermUnder15PerJson
                        {

                            /// <summary>
                            /// A null DateRange is written as null, because neither this property
                            /// nor the wrapper property on the parent carries an Ignore attribute.
                            /// </summary>
                            public DateRangeJson DateRange { get; set; }

                        }

                        public class ShortTermUnder30PerJson
                        {

                            public DateRangeJson DateRange { get; set; }


                        }

                        public class ShortTermUnderAppRateJson
                        {

                            public DateRangeJson DateRange { get; set; }


                        }

                        public class ShortTermUnderDTAARateJson
                        {

                            public DateRangeJson DateRange { get; set; }


                        }

                        public class LongTermUnder10PerJson
                        {


                            public DateRangeJson DateRange { get; set; }


                        }

                        public class LongTermUnder20PerJson
                        {

                            public DateRangeJson DateRange { get; set; }


                        }

                        public class LongTermUnderDTAARateJson
                        {

                            public DateRangeJson DateRange { get; set; }


                        }

                        public class VDATrnsfGainsUnder30PerJson
                        {

                            public DateRangeJson DateRange { get; set; }


                        }
                    }
                }

                /// <summary>
                /// Declared at the ITR5Json level rather than inside one section, so both
                /// SaleofAssetNAJson and SaleofLandBuildDtlsJson reuse it. The details list is
                /// dropped when null. ExemptionGrandTotal is always written and is not summed from
                /// the ExemptionAmount values.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    public long ExemptionGrandTotal { get; set; }                

                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// ExemptionSecCode is a free string with no check against a fixed set of
                        /// codes. Two entries with the same code are both kept and both written.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }
                        public long ExemptionAmount { get; set; }
                    }
                }

                /// <summary>
                /// Holds totals alongside the detail list. None of these longs is aggregated from
                /// Schedule112ADtls here, and a null list is omitted while the totals still appear,
                /// as 0 if unset.
                /// </summary>
                public class Schedule112AJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    public long SaleValue112A { get; set; }
                    public long CostAcqWithoutIndx112A { get; set; }

                    public long AcquisitionCost112A { get; set; }                    

                    public long LTCGBeforelowerB1B2112A { get; set; }
                    public long FairMktValueCapAst112A { get; set; }                   
                    public long ExpExclCnctTransfer112A { get; set; }                   
                    public long Deductions112A { get; set; }                   
                    public long Balance112A { get; set; }

                    public class Schedule112ADtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        /// <summary>
                        /// Share counts, prices per unit, acquisition cost, fair value per unit and
                        /// transfer expenses are doubles so they can hold fractions, while the
                        /// totals are longs. The class does no conversion, so for 10.5 units at
                        /// 100.25 the caller must decide how 1052.625 is rounded before setting
                        /// TotSaleValue. Unlike the 115AD entries, NumSharesUnits here has no
                        /// ShouldSerialize method, so a value of 0 is still written.
                        /// </summary>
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
                }

                public partial class Schedule115ADJson
                {
                    /// <summary>
                    /// Uses the same layout as Schedule112AJson, with a 115AD suffix on each
                    /// total's name, so the JSON keys differ from the 112A ones. The details list
                    /// is dropped when null, and the totals are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                    public long SaleValue115AD { get; set; }
                    public long CostAcqWithoutIndx115AD { get; set; }

                    public long AcquisitionCost115AD { get; set; }                    

                    public long LTCGBeforelowerB1B2115AD { get; set; }
                    public long FairMktValueCapAst115AD { get; set; }                    
                    public long ExpExclCnctTransfer115AD { get; set; }                    
                    public long Deductions115AD { get; set; }                    
                    public long Balance115AD { get; set; }

                    public partial class Schedule115ADDtlsJson
                    {
                        /// <summary>
                        /// These identification fields are plain strings without ShouldSerialize
                        /// methods, so null values are written as null.
                        /// </summary>
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        public double NumSharesUnits { get; 
                            set; }
                        /// <summary>
                        /// Drops NumSharesUnits from the output when it equals 0. Because the test
                        /// is a double comparison, -0.0 is dropped as well, while NaN compares
                        /// unequal to 0 and is not filtered. Any nonzero value, such as 0.001, is
                        /// kept and written.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            if (NumSharesUnits != 0)
                            {
                                return true;
                            }
                            return false;
                        }
                    }
                }
            }
        }
    }
}
