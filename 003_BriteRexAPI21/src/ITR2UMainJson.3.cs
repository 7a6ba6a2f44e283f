/*
 * Declares nested data classes that Newtonsoft.Json converts to and from JSON for the schedules
 * held under ITR2UMainJson.ITRJson: capital-gain deductions, current-year loss set-off, the 112A
 * and 115AD totals, and other-source income. There is no calculation logic; the classes only hold
 * values that callers set. Output is shaped in two ways: property-level NullValueHandling.Ignore
 * drops null sub-objects and lists, and ShouldSerializeX methods drop zero amounts and null or
 * empty date strings. Every other long is always written, zero included. No attribute sets a
 * PropertyName, so each JSON key follows the C# property name unless the serializer's settings
 * rename it.
 */
using System;
using System.Collections.Generic;
using System.Dynamic;

using Newtonsoft.Json.Schema;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2UMainJson
    {
        public partial class ITRJson
        {  


            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class NRITaxUsDTAALtcgTypeJson
                    {
                        public partial class NRIDTAADtlsJson
                        {
                            /// <summary>
                            /// A double rather than the long used for amounts, so a fractional rate
                            /// such as 12.5 keeps its decimals in the JSON.
                            /// </summary>
                            public double ApplicableRate { get; set; }


                        }
                    }

                    /// <summary>
                    /// Pairs per-item exemption rows with a grand total. ExemptionGrandTotal is
                    /// stored as given, and nothing here sums ExemptionAmount across the list.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        /// <summary>
                        /// A null list is left out of the output, but an empty list is still
                        /// written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        /// <summary>
                        /// Always written, even when 0, because a long cannot be null and no
                        /// ShouldSerialize method guards it.
                        /// </summary>
                        public long ExemptionGrandTotal { get; set; }

                        /// <summary>
                        /// A single row with a code string and an amount. Neither has a guard, so
                        /// under default settings a null code is written as null and a zero amount
                        /// as 0.
                        /// </summary>
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }
                            public long ExemptionAmount { get; set; }
                        }
                    }
                }
              
                 /// <summary>
                 /// Holds one optional row list per deduction kind plus an overall total.
                 /// DeducClaimDtlsUs54 and DeducClaimDtlsUs54F share the row type
                 /// DeducClaimDtls54n54FJson, so changing that class changes both JSON arrays.
                 /// </summary>
                 public class DeducClaimInfoJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }
                    /// <summary>
                    /// Rows here use DeducClaimDtls54ECn115FJson. The DeducClaimDtlsUs115F list
                    /// uses DeducClaimDtls115FJson instead, which has no zero or empty guards.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GBJson> DeducClaimDtlsUs54GB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// TotDeductClaim is not derived from the lists; it is serialized exactly as
                    /// assigned, including 0.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// Row shape for both the 54 and 54F lists. DateofTransfer and AmtDeducted are
                    /// always emitted, and the other three are dropped when empty. For example, a
                    /// row with CostofNewResHouse = 0 and AmtDeposited = 250000 yields an
                    /// AmtDeposited key but no CostofNewResHouse key.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        /// <summary>
                        /// Json.NET looks for ShouldSerialize plus the exact property name before
                        /// writing that property. Renaming CostofNewResHouse without renaming this
                        /// method would make the property always serialize again.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse() { if (CostofNewResHouse != 0) return true; else return false; }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// IsNullOrEmpty treats both null and "" as absent, so either value removes
                        /// the key. A whitespace string such as " " is still written.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase() { if (!String.IsNullOrEmpty(DateofPurchase)) return true; else return false; }
                        public long AmtDeposited { get; set; }
                        /// <summary>
                        /// These guards affect only writing. When incoming JSON lacks the key, the
                        /// long simply keeps its default of 0.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited() { if (AmtDeposited != 0) return true; else return false; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Same layout as the 54/54F row, with CostofNewAgriLand in place of
                    /// CostofNewResHouse; its three guards behave the same way.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public bool ShouldSerializeCostofNewAgriLand() { if (CostofNewAgriLand != 0) return true; else return false; }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase() { if (!String.IsNullOrEmpty(DateofPurchase)) return true; else return false; }
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited() { if (AmtDeposited != 0) return true; else return false; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Used only by the 54EC list. AmtInvested is left out when 0, and
                    /// DateofInvestment when null or empty.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public bool ShouldSerializeAmtInvested() { if (AmtInvested != 0) return true; else return false; }
                        public string DateofInvestment { get; set; }
                        public bool ShouldSerializeDateofInvestment() { if (!String.IsNullOrEmpty(DateofInvestment)) return true; else return false; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// EligibleCompPAN, AmtUtlzdEqShares and DateofSubscription have no guard.
                    /// Under default settings a null string is written as null and a zero amount as
                    /// 0, unlike the three guarded fields further down.
                    /// </summary>
                    public class DeducClaimDtls54GBJson
                    {
                        public string DateofTransfer { get; set; }
                        public string EligibleCompPAN { get; set; }
                        public long AmtUtlzdEqShares { get; set; }
                        public string DateofSubscription { get; set; }
                        public long CostofNewPlantMach { get; set; }
                        public bool ShouldSerializeCostofNewPlantMach() { if (CostofNewPlantMach != 0) return true; else return false; }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase() { if (!String.IsNullOrEmpty(DateofPurchase)) return true; else return false; }
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited() { if (AmtDeposited != 0) return true; else return false; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Same four fields as DeducClaimDtls54ECn115FJson but with no ShouldSerialize
                    /// methods. Under default serializer settings every field is emitted, zero
                    /// amounts and null dates included.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                }
                /// <summary>
                /// Loss set-off table in which each In* child is one row per gain category.
                /// InLossSetOff, TotLossSetOff and LossRemainSetOff carry the same seven loss
                /// columns. Any row left null is omitted from the JSON entirely.
                /// </summary>
                public class CurrYrLossesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLossSetOffJson InLossSetOff { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg15PerJson InStcg15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg30PerJson InStcg30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// Carries all seven loss columns: four short-term (15Per, 30Per, AppRate,
                    /// DTAARate) and three long-term (10Per, 20Per, DTAARate).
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
                    /// Each short-term row lists the short-term loss columns except its own
                    /// category, here 15Per, and has no long-term loss columns. It also holds
                    /// CurrYearIncome and CurrYrCapGain, which nothing here computes from the other
                    /// fields.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Leaves out StclSetoff30Per, its own category, following the same pattern.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                   /// <summary>
                   /// Leaves out StclSetoffAppRate; otherwise it matches the other short-term rows.
                   /// </summary>
                   public  class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Leaves out StclSetoffDTAARate, its own category.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Long-term rows take all four short-term loss columns plus every long-term
                    /// column except their own. This 10Per row therefore has no LtclSetOff10Per.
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
                    /// Leaves out LtclSetOff20Per; otherwise identical to the 10Per row.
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
                    /// <summary>
                    /// Leaves out LtclSetOffDTAARate but keeps both the 10Per and 20Per long-term
                    /// columns.
                    /// </summary>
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
                    /// Same seven columns as InLossSetOffJson. Values are stored as assigned, and
                    /// nothing here adds up the In* rows.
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
                    /// Also uses the seven-column layout. Zeros are written because none of these
                    /// longs has a guard.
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
                /// Seven optional date-range entries, one per gain category used in
                /// CurrYrLossesJson. Each null entry is dropped, so only the categories a caller
                /// fills in appear in the output.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnderDTAARate { get; set; }
                }
                
            }

            /// <summary>
            /// The totals mirror Schedule115ADJson with a 112A suffix, and both classes use
            /// Schedule112A115ADTypeJson for their detail rows. The totals are plain stored values,
            /// not computed from Schedule112ADtls.
            /// </summary>
            public class Schedule112AJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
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
            /// Same layout as Schedule112AJson. Only the suffix on each total differs, and that
            /// suffix is what keeps the JSON keys of the two schedules distinct.
            /// </summary>
            public class Schedule115ADJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }

            }

            public partial class ScheduleOSJson
            {
                /// <summary>
                /// IncOthThanOwnRaceHorse and IncFromOwnHorse are optional sub-objects, while the
                /// long totals beside them are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                /// <summary>
                /// Three DateRangeTypeJson entries, each omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }

                /// <summary>
                /// A flat set of long amounts plus optional nested breakdowns. Every long is
                /// emitted even when 0. None of the totals, such as DividendGross, InterestGross or
                /// Tot562x, is computed from its parts here.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
            
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                   
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                   
                    public long InterestGross { get; set; }
                   
                    public long IntrstFrmSavingBank { get; set; }
                  
                    public long IntrstFrmTermDeposit { get; set; }
                  
                    public long IntrstFrmIncmTaxRefund { get; set; }

                    /// <summary>
                    /// Typed long like the amounts around it, so it serializes as a number.
                    /// </summary>
                    public long NatofPassThrghIncome { get; set; }
                   
                    public long IntrstFrmOthers { get; set; }
                  
                    public long RentFromMachPlantBldgs { get; set; }
                   
                    public long Tot562x { get; set; }
                    
                    public long Aggrtvaluewithoutcons562x { get; set; }

                    public long Immovpropwithoutcons562x { get; set; }
 
                    public long Immovpropinadeqcons562x { get; set; }

                    public long Anyotherpropwithoutcons562x { get; set; }
                  
                    public long Anyotherpropinadeqcons562x { get; set; }

                    public long FamilyPension { get; set; }
                    
                    public long AnyOtherIncome { get; set; }
                    /// <summary>
                    /// OthersInc wraps its row list in a further object, so the JSON nests two
                    /// levels: OthersInc.OthersIncDtls[].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public long IncChargeableSpecialRates { get; set; }

                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBE { get; set; }

                   
                    public long CashCreditsUs68 { get; set; }
                   
                    public long UnExplndInvstmntsUs69 { get; set; }
                   
                    public long UnExplndMoneyUs69A { get; set; }
                   
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                   
                    public long UnExplndExpndtrUs69C { get; set; }
                   
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                    /// <summary>
                    /// Optional; when null, neither the object nor its totals appear.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }

                    /// <summary>
                    /// OthersGross sits beside the OthersGrossDtls list, and nothing here keeps it
                    /// equal to the sum of the SourceAmount values.
                    /// </summary>
                    public long OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                    /// <summary>
                    /// PTIOthersGrossDtls rows have the same two fields as OthersGrossDtls but use
                    /// a separate class, so either can change without affecting the other's JSON.
                    /// </summary>
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }

                    public long ProfitChargTaxUs59 { get; set; }

                    public long BalanceNoRaceHorse { get; set; }


                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                           
                            public string OthNatOfInc { get; set; }
                        
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Per-year rows keep AssessmentYear as a string. TotalIncomeBenefit and
                    /// TotalTaxBenefit are stored values, not sums computed from the rows.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public long TotalIncomeBenefit { get; set; }

                        public long TotalTaxBenefit { get; set; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                    }

                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// TotalAmtTaxUsDTAASchOs is always written, while the NRIOsDTAA object under
                    /// it is dropped when null.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            /// <summary>
                            /// Rates are doubles while DTAAamt is a long. TaxRescertifiedFlag is
                            /// the only field here with a guard, so other null strings such as
                            /// CountryCode are still written under default settings.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {

                                public long DTAAamt { get; set; }

                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                public double RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Returns false for null or "", which removes the key; any other
                                /// text, for example "N", is written.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag() { if (!String.IsNullOrEmpty(TaxRescertifiedFlag)) return true; else return false; }

                                public string ItemNoincl { get; set; }

                                public double RateAsPerITAct { get; set; }
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Six amounts that are always written. TotDeductions is not calculated from
                    /// the others in this class.
                    /// </summary>
                    public class DeductionsJson
                    {
                      
                        public long Expenses { get; set; }
                       
                        public long UsrIntExp57 { get; set; }
                       
                        public long IntExp57 { get; set; }
                       
                        public long DeductionUs57iia { get; set; }
                     
                        public long Depreciation { get; set; }
                      
                        public long TotDeductions { get; set; }
                    }
                }

                public partial class IncFromOwnHorseJson
                {
                    /// <summary>
                    /// Receipts and DeductSec57 are written even when 0, whenever IncFromOwnHorse
                    /// itself is non-null.
                    /// </summary>
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                }
            }


        }
    }
}
