/*
 * Plain data classes that Json.NET reads from and writes to nested JSON objects. Each nested class
 * matches one JSON object, each property matches one key, and lists stand for arrays of rows.
 * Nothing here computes a value: totals, balances, deductions and set-off amounts are only
 * carried, so whatever fills them must keep them consistent with their rows. The only behaviour is
 * control of what gets written: NullValueHandling.Ignore drops null lists and sub-objects, and the
 * ShouldSerialize methods drop empty strings or a zero count, so which keys appear depends on
 * which fields were filled. The classes are partial, so other declarations can add members to the
 * same types.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class LongTermCapGainJson
                    {

                        public partial class SaleofLandBuildJson
                        {
                            /// <summary>
                            /// One row of the SaleofLandBuild section, holding the dates, amounts,
                            /// nested improvement costs and exemption details for a single
                            /// transfer. The amounts are Int64, so they hold whole numbers only,
                            /// and an unset amount is written as 0 rather than left out, unlike the
                            /// date strings.
                            /// </summary>
                            public class SaleofLandBuildDtlsJson
                            {
                                /// <summary>
                                /// Dates are plain strings, so the serializer writes whatever text
                                /// was stored and no format is checked here.
                                /// </summary>
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Json.NET calls a public bool method named ShouldSerialize plus
                                /// the property name before it writes that property, and a false
                                /// result leaves the key out entirely. For example, a
                                /// DateofPurchase of null or "" returns false, so the object has no
                                /// DateofPurchase key, while any non-empty text returns true and
                                /// the key is written.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true;
                                }
                                /// <summary>
                                /// Same rule as for DateofPurchase: a null or empty DateofSale is
                                /// left out instead of being written as null or as an empty string.
                                /// </summary>
                                public string DateofSale { get; set; }
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (string.IsNullOrEmpty(DateofSale)) return false; else return true;
                                }
                                /// <summary>
                                /// These amounts have no ShouldSerialize method and no null
                                /// handling, so they are always written, and an unfilled amount
                                /// appears as 0.
                                /// </summary>
                                public Int64 FullConsideration { get; set; }
                                public Int64 PropertyValuation { get; set; }
                                public Int64 FullConsideration50C { get; set; }
                                public Int64 Reduction48iii { get; set; }
                                public Int64 AquisitCost { get; set; }
                                public Int64 AquisitCostIndex { get; set; }
                                public Int64 ImproveCost { get; set; }
                                /// <summary>
                                /// This property has no NullValueHandling attribute, so with
                                /// default serializer settings a null CostOfImprovements is written
                                /// as a JSON null rather than left out.
                                /// </summary>
                                public CostOfImprovementsJson CostOfImprovements { get; set; }

                                /// <summary>
                                /// Wrapper object whose only member is the list of improvement
                                /// rows, so the JSON places the array one level down inside an
                                /// object instead of directly under the sale row.
                                /// </summary>
                                public class CostOfImprovementsJson
                                {
                                    /// <summary>
                                    /// A null list is left out of the output, but an empty,
                                    /// non-null list is still written as an empty array.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    /// <summary>
                                    /// One improvement entry. slno is Int32 while the money fields
                                    /// are Int64, and ImproveDate is free text with no
                                    /// ShouldSerialize guard, so a null date is written as null.
                                    /// </summary>
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        public Int32 slno { get; set; }
                                        public Int64 ImproveCost { get; set; }
                                        public string ImproveDate { get; set; }
                                        public Int64 CostOfImpIndex { get; set; }

                                    }
                                }
                                /// <summary>
                                /// ExpOnTrans, TotalDedn and Balance are only stored. Nothing here
                                /// derives Balance from the consideration and deduction fields, so
                                /// the caller must set all three consistently.
                                /// </summary>
                                public Int64 ExpOnTrans { get; set; }
                                public Int64 TotalDedn { get; set; }
                                public Int64 Balance { get; set; }
                                /// <summary>
                                /// Only this sub-object is dropped when null. TrnsfImmblPrprty
                                /// below has no such attribute and is written as null when unset.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public Int64 CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            }

                        }



                    }


                    /// <summary>
                    /// Groups deduction claims into one list per row type. Each list is left out on
                    /// its own when null, so a claim object can carry any subset of them alongside
                    /// the total and the DeductPAN value.
                    /// </summary>
                    public class DeducClaimInfoJson
                    {

                        /// <summary>
                        /// Null lists vanish from the JSON, so a caller that needs an empty array
                        /// written must assign an empty list instead of leaving the property null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }
                        /// <summary>
                        /// Row with transfer and purchase dates as strings plus three amounts.
                        /// AmtDeducted is stored, not derived from the cost or the deposit.
                        /// </summary>
                        public class DeducClaimDtlsUs54Json
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                        /// <summary>
                        /// Same five-field shape as the previous row type, except the cost field is
                        /// named CostofNewAgriLand, so its JSON key differs.
                        /// </summary>
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                        /// <summary>
                        /// Unlike the other five-field rows, this one uses DateofAcquisition in
                        /// place of DateofTransfer, so the first key written differs.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {

                            public string DateofAcquisition { get; set; }
                            public Int64 CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

                        /// <summary>
                        /// Four-field shape: an invested amount and an investment date take the
                        /// place of the cost, purchase date and deposit fields.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }
                        /// <summary>
                        /// Field names and types are identical to the first five-field row, but
                        /// this is a separate class, so the list element types are not
                        /// interchangeable in code.
                        /// </summary>
                        public class DeducClaimDtlsUs54FJson
                        {

                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                        /// <summary>
                        /// This row type and the next have identical fields and differ only in
                        /// class name and in the list property that holds them.
                        /// </summary>
                        public class DeducClaimDtlsUs54GJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                        /// <summary>
                        /// Same fields as the previous row type, kept as its own class.
                        /// </summary>
                        public class DeducClaimDtlsUs54GAJson
                        {

                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                        /// <summary>
                        /// Same four fields as the four-field row above.
                        /// </summary>
                        public class DeducClaimDtlsUs115FJson
                        {

                            public string DateofTransfer { get; set; }
                            public Int64 AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// TotDeductClaim is a plain field that is not summed from the lists above.
                        /// It is always written, as 0 if unset.
                        /// </summary>
                        public Int64 TotDeductClaim { get; set; }

                        public string DeductPAN { get; set; }

                        /// <summary>
                        /// DeductPAN is written only when it holds text: null or "" returns false
                        /// and the key is left out.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            if (string.IsNullOrEmpty(DeductPAN)) return false; else return true;
                        }
                    }
                    /// <summary>
                    /// Holds the set-off tables as sub-objects. None of them has NullValueHandling,
                    /// so an unset table appears as a JSON null rather than being omitted.
                    /// </summary>
                    public class CurrYrLossesJson
                    {
                        public InLossSetOffJson InLossSetOff { get; set; }
                        /// <summary>
                        /// Seven Int64 columns that the tables below reuse by name. The key
                        /// spellings differ in case, StclSetoff against LtclSetOff, and with
                        /// default settings the serializer writes names exactly as declared, so
                        /// renaming a property changes the JSON key.
                        /// </summary>
                        public class InLossSetOffJson
                        {
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }

                        }
                        /// <summary>
                        /// Each In* row class leaves out the column that matches its own row:
                        /// InStcg15Per has no StclSetoff15Per, InStcgAppRate has no
                        /// StclSetoffAppRate, and so on. The short-term rows carry no Ltcl columns,
                        /// while the long-term rows carry all four Stcl columns plus the two other
                        /// Ltcl columns.
                        /// </summary>
                        public InStcg15PerJson InStcg15Per { get; set; }
                        public class InStcg15PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }

                        }
                        /// <summary>
                        /// Follows the same pattern: the StclSetoff30Per column is absent here and
                        /// present in every other short-term row.
                        /// </summary>
                        public InStcg30PerJson InStcg30Per { get; set; }
                        public class InStcg30PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }

                        }
                        /// <summary>
                        /// The StclSetoffAppRate column is absent here, matching this row's own
                        /// category.
                        /// </summary>
                        public InStcgAppRateJson InStcgAppRate { get; set; }
                        public class InStcgAppRateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// The StclSetoffDTAARate column is absent here, matching this row's own
                        /// category.
                        /// </summary>
                        public InStcgDTAARateJson InStcgDTAARate { get; set; }
                        public class InStcgDTAARateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Includes all four Stcl columns and the other two Ltcl columns, but no
                        /// LtclSetOff10Per. CurrYrCapGain is stored, not computed from income minus
                        /// the set-offs.
                        /// </summary>
                        public InLtcg10PerJson InLtcg10Per { get; set; }
                        public class InLtcg10PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }

                        }
                        /// <summary>
                        /// The LtclSetOff20Per column is absent here, matching this row's own
                        /// category.
                        /// </summary>
                        public InLtcg20PerJson InLtcg20Per { get; set; }
                        public class InLtcg20PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// The LtclSetOffDTAARate column is absent here, matching this row's own
                        /// category.
                        /// </summary>
                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                        public class InLtcgDTAARateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// TotLossSetOff and LossRemainSetOff use the same seven columns as
                        /// InLossSetOff. Nothing here ties them together as column sums or
                        /// differences, so the caller must keep them in step.
                        /// </summary>
                        public TotLossSetOffJson TotLossSetOff { get; set; }
                        public class TotLossSetOffJson
                        {

                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }


                        }
                        public LossRemainSetOffJson LossRemainSetOff { get; set; }
                        public class LossRemainSetOffJson
                        {
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }

                        }

                    }

                    /// <summary>
                    /// Every sub-object wraps a single DateRange property. The eight wrapper
                    /// classes differ only in name, and the parent property name sets the JSON key
                    /// under which each DateRange is nested.
                    /// </summary>
                    public class AccruOrRecOfCGJson
                    {
                        /// <summary>
                        /// None of these wrapper properties has NullValueHandling, so an unset
                        /// category is written as null rather than left out.
                        /// </summary>
                        public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                        public class ShortTermUnder15PerJson
                        {
                            public DateRangeJson DateRange { get; set; }

                        }

                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                        public class ShortTermUnder30PerJson
                        {

                            public DateRangeJson DateRange { get; set; }

                        }

                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                        public class ShortTermUnderAppRateJson
                        {

                            public DateRangeJson DateRange { get; set; }
                        }

                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                        public class ShortTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                        public class LongTermUnder10PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                        public class LongTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }

                        }

                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                        public class LongTermUnderDTAARateJson
                        {

                            public DateRangeJson DateRange { get; set; }
                        }

                        public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }
                        public class VDATrnsfGainsUnder30PerJson
                        {

                            public DateRangeJson DateRange { get; set; }

                        }
                    }

                }

                /// <summary>
                /// Holds a list of section-code and amount rows plus a grand total. The total is
                /// stored separately and not computed from the rows.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    /// <summary>
                    /// A null detail list is omitted, but ExemptionGrandTotal is still written, as
                    /// 0 if unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// The section code is free text and is not checked against any set of
                        /// codes here.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }
                        public Int64 ExemptionAmount { get; set; }

                    }
                    public Int64 ExemptionGrandTotal { get; set; }

                }
                
                /// <summary>
                /// Holds per-share rows plus header totals. In each row the share count, prices,
                /// cost and fair value per unit are double while totals are Int64, so a caller
                /// turning fractional products into totals chooses the rounding itself.
                /// </summary>
                public class Schedule112AJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    public class Schedule112ADtlsJson
                    {
                        /// <summary>
                        /// This row has no ShouldSerialize methods, so every field is written,
                        /// including a zero NumSharesUnits and null strings.
                        /// </summary>
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        public double NumSharesUnits { get; set; }
                        public double SalePricePerShareUnit { get; set; }
                        public Int64 TotSaleValue { get; set; }
                        public Int64 CostAcqWithoutIndx { get; set; }
                        public double AcquisitionCost { get; set; }
                        public Int64 LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public Int64 TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public Int64 TotalDeductions { get; set; }
                        public Int64 Balance { get; set; }



                    }

                    /// <summary>
                    /// Header totals are independent fields. Nothing sums the Schedule112ADtls rows
                    /// into them, so they must be filled to match the rows.
                    /// </summary>
                    public Int64 SaleValue112A { get; set; }
                    public Int64 CostAcqWithoutIndx112A { get; set; }
                    public Int64 AcquisitionCost112A { get; set; }
                    public Int64 LTCGBeforelowerB1B2112A { get; set; }
                    public Int64 FairMktValueCapAst112A { get; set; }
                    public Int64 ExpExclCnctTransfer112A { get; set; }
                    public Int64 Deductions112A { get; set; }
                    public Int64 Balance112A { get;  set; }
                }
                
                /// <summary>
                /// Same row and header shape as Schedule112A, except that NumSharesUnits in each
                /// row is left out when zero.
                /// </summary>
                public class Schedule115ADJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }

                    public class Schedule115ADDtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        public double NumSharesUnits { get; set; }
                        /// <summary>
                        /// Returns false only when NumSharesUnits is exactly 0.0, as in a row where
                        /// it was never set, so the key is dropped. Any nonzero value is written,
                        /// for example 0.5 or -3. The Schedule112A row has no such method and
                        /// writes 0.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            if (NumSharesUnits != 0) return true; else return false;
                        }
                        public double SalePricePerShareUnit { get; set; }
                        public Int64 TotSaleValue { get; set; }
                        public Int64 CostAcqWithoutIndx { get; set; }
                        public double AcquisitionCost { get; set; }
                        public Int64 LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public Int64 TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public Int64 TotalDeductions { get; set; }
                        public Int64 Balance { get; set; }

                    }

                    /// <summary>
                    /// Totals stored independently of the rows, as in Schedule112A, and always
                    /// written.
                    /// </summary>
                    public Int64 SaleValue115AD { get; set; }
                    public Int64 CostAcqWithoutIndx115AD { get; set; }
                    public Int64 AcquisitionCost115AD { get; set; }
                    public Int64 LTCGBeforelowerB1B2115AD { get; set; }
                    public Int64 FairMktValueCapAst115AD { get; set; }
                    public Int64 ExpExclCnctTransfer115AD { get; set; }
                    public Int64 Deductions115AD { get; set; }
                    public Int64 Balance115AD { get;  set; }
                }

                /// <summary>
                /// Holds a list of per-transfer rows plus two totals. Neither total is computed
                /// from the rows here.
                /// </summary>
                public class ScheduleVDAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                    public class ScheduleVDADtlsJson
                    {
                        public string DateofAcquisition { get; set; }
                        public string DateofTransfer { get; set; }
                        /// <summary>
                        /// HeadUndIncTaxed is free text. Nothing here links it to TotIncCapGain or
                        /// TotIncBusiness, so the split between those totals is left to the caller.
                        /// </summary>
                        public string HeadUndIncTaxed { get; set; }
                        public Int64 AcquisitionCost { get; set; }
                        public Int64 ConsidReceived { get; set; }
                        /// <summary>
                        /// IncomeFromVDA is stored, not computed as ConsidReceived minus
                        /// AcquisitionCost.
                        /// </summary>
                        public Int64 IncomeFromVDA { get; set; }

                    }
                    public Int64 TotIncCapGain { get; set; }
                    public Int64 TotIncBusiness { get; set; }
                }

                public partial class ScheduleOSJson
                {
                    /// <summary>
                    /// The sub-object is omitted when null, while the Int64 totals after it are
                    /// always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    public partial class IncOthThanOwnRaceHorseJson
                    {
                        /// <summary>
                        /// Each amount is independent: DividendGross is not summed from the two
                        /// dividend parts, nor InterestGross from the interest parts, within this
                        /// class.
                        /// </summary>
                        public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                        public Int64 DividendGross { get; set; }
                        public Int64 DividendOthThan22e { get; set; }
                        public Int64 Dividend22e { get; set; }
                        public Int64 InterestGross { get; set; }
                        public Int64 IntrstFrmSavingBank { get; set; }
                        public Int64 IntrstFrmTermDeposit { get; set; }
                      

                    }
                    /// <summary>
                    /// TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are plain totals, always
                    /// written and not derived here.
                    /// </summary>
                    public Int64 TotOthSrcNoRaceHorse { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public Int64 IncChargeableFrmOthSrc { get; set; }

                    

                    /// <summary>
                    /// DividendIncUs115BBDA has no NullValueHandling attribute, unlike the
                    /// sub-objects around it, so with default settings a null value is written as a
                    /// JSON null.
                    /// </summary>
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    /// <summary>
                    /// The attribute applies to DividendDTAA on the next declaration despite the
                    /// blank line, so a null DividendDTAA is omitted.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public DividendDTAAJSon DividendDTAA { get; set; }
                   

                    /// <summary>
                    /// This sub-object and the three after it are each left out when null, so any
                    /// of them can be absent from the written object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiSon DividendIncUs115A1ai { get; set; }
                   

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                   

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }

                }

            }
        }
    }
}
