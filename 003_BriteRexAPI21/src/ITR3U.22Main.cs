/*
 * Typed containers for parts of a JSON document, grouped as capital-gains sales and deduction
 * claims, a loss set-off grid, accrual date ranges, exemption lists, two share-sale schedules and
 * other-sources income. The types hold no calculation: callers fill in every amount, and Json.NET
 * writes the object tree. Under Json.NET's default naming each property name becomes a JSON key,
 * and the output nesting comes from the properties, not from where a class is declared.
 * Null-valued lists and objects marked with NullValueHandling.Ignore are left out, and two
 * ShouldSerialize methods drop a blank PAN and a zero share count. Other members have no
 * per-property rule, so how their nulls or zeros are written depends on the serializer settings in
 * use.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using NJsonSchema;

using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        #region for JSON Generation starts
        public partial class ITRJSon
        {
            #region Capital Gains json
            public partial class ScheduleCGFor23JSon
            {   
              
                public partial class LongTermCapGain23Json
                {
                    public partial class SaleofAssetNAJson
                    {
                        /// <summary>
                        /// Unlike the same-named property on the land-and-building detail row, this
                        /// one has no null-omission attribute, so a null here follows the
                        /// serializer settings instead of being dropped.
                        /// </summary>
                        public ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; } 
                        public long CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// Wraps a list of per-property sale rows; the nested class only declares the
                    /// row type, and rows reach the JSON through the SaleofLandBuildDtls list.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Dates are plain strings, so the serializer copies them exactly as
                            /// given; nothing here parses or checks their format or order.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            /// <summary>
                            /// Nothing in this type relates the consideration and valuation
                            /// amounts, so any choice between them must be made by the code that
                            /// fills the row.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            /// <summary>
                            /// Amounts are long, so only whole units can be held and any fraction
                            /// must be removed before assignment.
                            /// </summary>
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn and Balance are stored values, not computed properties;
                            /// the class does not check them against the cost fields above.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            /// <summary>
                            /// This declaration only defines a type; its data appears in the output
                            /// only through the CostOfImprovements property on the row.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// A null list omits the CostOfImprovementsDtls key entirely, while
                                /// an empty list is still written as an empty JSON array.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// The lowercase name is written as the key under default
                                    /// naming; no code here assigns serial numbers or checks them
                                    /// for gaps or duplicates.
                                    /// </summary>
                                    public int slno { get; set; }
                                    /// <summary>
                                    /// Each improvement carries its own cost and index; nothing
                                    /// links their sum to the row-level ImproveCost above.
                                    /// </summary>
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                            /// <summary>
                            /// Has no null-omission attribute, unlike its inner list, so a missing
                            /// improvements object is handled by the serializer settings.
                            /// </summary>
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long Balance { get; set; }
                            /// <summary>
                            /// Dropped from the row when null, so rows without an exemption produce
                            /// no ExemptionOrDednUs54 key.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            /// <summary>
                            /// Has no null-omission attribute, so a null value here is handled by
                            /// the serializer settings.
                            /// </summary>
                            public ITRJSon.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                        /// <summary>
                        /// The row list has no null-omission attribute, so an unset list is handled
                        /// by the serializer settings rather than dropped.
                        /// </summary>
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    }
                }            
               
                /// <summary>
                /// Groups claim rows by section into one typed list each, plus a total and an
                /// optional PAN. For example, if only DeducClaimDtlsUs54 is filled and the others
                /// stay null, the output holds that list, TotDeductClaim, and DeductPAN only when
                /// it is non-empty.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// The claim row classes mostly share fields but are separate types, so each
                    /// list accepts only its own row kind and renaming a field changes just that
                    /// list's keys.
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
                    public class DeducClaimDtlsUs54DJson
                    {
                        /// <summary>
                        /// This row uses DateofAcquisition where the other deposit-style rows use
                        /// DateofTransfer, so code filling these rows must set a different key
                        /// here.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Investment-style rows carry AmtInvested and DateofInvestment and have no
                    /// AmtDeposited field, so no deposit amount can be written for this section.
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
                    /// <summary>
                    /// Same shape as the 54EC row, with AmtInvested and DateofInvestment and no
                    /// deposit amount.
                    /// </summary>
                    public class DeducClaimDtlsUs115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// All eight claim lists are omitted when null; assigning an empty list instead
                    /// writes an empty array for that section.
                    /// </summary>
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
                    /// <summary>
                    /// Always present as a long; the class does not sum the claim rows, so the
                    /// caller must keep this total in step with the lists.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    public string DeductPAN { get; set; }
                    /// <summary>
                    /// Json.NET calls this ShouldSerialize method before writing DeductPAN. Null or
                    /// "" returns false and the key is left out, while a value of " " is not empty
                    /// and is written.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        if (string.IsNullOrEmpty(DeductPAN))
                            return false;
                        else
                            return true;
                    }
                }
                
              
                /// <summary>
                /// Holds a grid of set-off amounts: each In* row is a gain category, its fields are
                /// the loss categories applied to it, and the three summary objects share the same
                /// seven loss columns.
                /// </summary>
                public class CurrYrLossesJson
                {
                    /// <summary>
                    /// Has the same seven loss columns as TotLossSetOff and LossRemainSetOff, so a
                    /// column added to one of these is not added to the others.
                    /// </summary>
                    public class InLossSetOffJson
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
                    /// A row never holds a column for its own category, so InStcg15Per has no
                    /// StclSetoff15Per, and short-term rows carry no Ltcl columns at all.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// CurrYearIncome and CurrYrCapGain are independent stored values; nothing
                        /// here derives the gain from the income minus the set-offs.
                        /// </summary>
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
                    /// Long-term rows hold all four short-term loss columns plus the two long-term
                    /// columns other than their own, for example InLtcg10Per has LtclSetOff20Per
                    /// and LtclSetOffDTAARate but no LtclSetOff10Per.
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
                    /// The class does not enforce that the totals equal the column sums of the rows
                    /// or that the remaining amounts follow from them; callers must keep them
                    /// consistent.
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
                    /// <summary>
                    /// None of the grid properties have a null-omission attribute, so unset rows
                    /// are handled by the serializer settings.
                    /// </summary>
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
                }
                
                /// <summary>
                /// Seven wrapper classes share the same shape, a single DateRange, but are distinct
                /// types so each category gets its own key in the output.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    public class ShortTermUnder15PerJson
                    {
                        public ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnder20PerJson
                    {
                        public ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    /// <summary>
                    /// These wrappers have no null-omission attribute, so a category without a date
                    /// range still follows the serializer settings rather than being dropped.
                    /// </summary>
                    public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                    public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                }
            }
        

        #endregion
            #region ScheduleExemptJSon
            /// <summary>
            /// Shared exemption container, referenced by the sale types above through
            /// ITRJSon.ExemptionOrDednUs54JSon.
            /// </summary>
            public class ExemptionOrDednUs54JSon 
            {
                public class ExemptionOrDednUs54DtlsJson
                {

                    /// <summary>
                    /// The section code is a free string; nothing here limits it to known codes or
                    /// stops duplicates across entries.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
                /// <summary>
                /// Omitted when null, while ExemptionGrandTotal below is a long and is always
                /// present; the class does not sum the entries into it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }

            }
            #endregion

            #region Schedule112A
            /// <summary>
            /// One detail row per share or unit sale plus schedule-level totals; the totals are
            /// stored fields, not sums computed from the rows.
            /// </summary>
            public class Schedule112AJSon
            {
                public class Schedule112ADtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// Count, prices and some costs are doubles and keep fractions, and unlike the
                    /// 115AD row a zero NumSharesUnits here is still written.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// TotSaleValue, Balance and the other long fields hold whole units only, while
                    /// the 115AD row holds the same fields as doubles.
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
                /// Null detail list means no Schedule112ADtls key; an empty list is written as an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                /// <summary>
                /// Eight long totals always written; nothing checks them against the rows, and
                /// rounding of the double row values into them is the caller's job.
                /// </summary>
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
            }
            #endregion

            #region Schedule115AD serialize Code
            /// <summary>
            /// Same layout as Schedule112AJSon, except that every row amount is a double and a zero
            /// share count is left out of the output.
            /// </summary>
            public class Schedule115ADJSon
            {
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing NumSharesUnits: 0 and -0.0 both compare
                    /// equal to 0 and are dropped, while NaN compares unequal and is written.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        if (NumSharesUnits != 0)
                            return true;
                        else
                            return false;
                    }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// Row amounts are doubles, so fractional values appear in the JSON as they
                    /// are, unlike the long totals of this schedule below.
                    /// </summary>
                    public double TotSaleValue { get; set; }
                    public double CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public double LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public double TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public double TotalDeductions { get; set; }
                    public double Balance { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                /// <summary>
                /// Schedule totals are long, so any fractional row amounts must be rounded or
                /// truncated by the caller before they are stored here.
                /// </summary>
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
            }
            #endregion

            #region ScheduleOSJSon
            public partial class ScheduleOSJSon
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every income figure is a long stored by the caller; sub-items such as the
                    /// dividend and interest splits are not summed into their gross fields by this
                    /// class.
                    /// </summary>
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstSec10XIFirstProviso { get; set; }
                    public long IntrstSec10XISecondProviso { get; set; }
                    public long IntrstSec10XIIFirstProviso { get; set; }
                    public long IntrstSec10XIISecondProviso { get; set; }
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// Tot562x and the five 562x parts after it are independent fields, so the
                    /// caller must keep the total equal to its parts.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long FamilyPension { get; set; }
                    public long IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// The typed income list is dropped when null; the two long fields around it
                    /// are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ITRJSon.IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public long IncomeNotifiedOther89AOS { get; set; }
                }

                /// <summary>
                /// A null IncOthThanOwnRaceHorse leaves out the whole nested object, while
                /// TotOthSrcNoRaceHorse and IncChargeable, being longs, are still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                /// <summary>
                /// DividendIncUs115BBDA is the only nested object in this group without a
                /// null-omission attribute, so when null it follows the serializer settings while
                /// the others are dropped.
                /// </summary>
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }
            }
            #endregion
        }
        #endregion
    }
}
