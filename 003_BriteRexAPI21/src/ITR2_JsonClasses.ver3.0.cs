/*
 * Defines the nested Newtonsoft.Json data classes for several return schedules: capital-gain
 * deduction claims, current-year loss set-off, accrual dates, the 112A and 115AD detail lists,
 * other-source income and CYLA set-off per income head. Serialization shape is controlled in two
 * ways. Nested objects and lists marked NullValueHandling.Ignore are left out when null. Json.NET
 * also calls each ShouldSerializeX method, matched to property X by name, and omits X when it
 * returns false. No method here computes or cross-checks totals, so callers must fill every figure
 * and keep the figures consistent with each other.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class DeducClaimInfoJson
                {
                    public partial class DeducClaimDtls54ECn115FJson
                    {
                        /// <summary>
                        /// Written only when non-zero, through the method below. When the key is
                        /// missing on reading, the property keeps its default of 0, so a zero
                        /// survives a round trip.
                        /// </summary>
                        public long AmtInvested { get; set; }
                        /// <summary>
                        /// Json.NET finds this by the exact name ShouldSerialize plus the property
                        /// name, so renaming either one alone silently turns the condition off. It
                        /// returns false only for 0, so a negative amount such as -500 is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Left out when null or empty. On reading, a missing key leaves the
                        /// property null, so an empty string that was written out comes back as
                        /// null.
                        /// </summary>
                        public string DateofInvestment { get; set; }
                        /// <summary>
                        /// string.IsNullOrEmpty treats a single space as non-empty, so " " is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (!string.IsNullOrEmpty(DateofInvestment))
                                return true;
                            else
                                return false;
                        }


                        /// <summary>
                        /// Has no ShouldSerialize method, so it is always written, including when
                        /// it is 0.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// DateofTransfer, EligibleCompPAN, AmtUtlzdEqShares and DateofSubscription are
                    /// always written. CostofNewPlantMach, DateofPurchase and AmtDeposited are
                    /// written only when set. AmtDeducted is always written.
                    /// </summary>
                    public class DeducClaimDtls54GBJson
                    {
                        public string DateofTransfer { get; set; }
                        public string EligibleCompPAN { get; set; }
                        public long AmtUtlzdEqShares { get; set; }
                        public string DateofSubscription { get; set; }
                        public long CostofNewPlantMach { get; set; }
                        /// <summary>
                        /// Returns false only for exactly 0. For example, a value of 0 drops the
                        /// key, while 1 keeps it.
                        /// </summary>
                        public bool ShouldSerializeCostofNewPlantMach()
                        {
                            if (CostofNewPlantMach != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Same null-or-empty test as DateofInvestment above, so whitespace-only
                        /// dates are still written.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeposited { get; set; }
                        /// <summary>
                        /// Omitted for 0. Any other value, including a negative one, is written.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Unconditional, like the deducted amount in the sibling class.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Has no ShouldSerialize methods, so every property is always written. Under
                    /// default serializer settings, null date strings appear as JSON null rather
                    /// than being dropped.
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
                /// Each of the ten nested objects is omitted when null, so a partly filled loss
                /// table yields only the rows that were assigned. Inside a row that is present,
                /// every long is written, zeros included.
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
                    /// Carries the same seven bucket columns as TotLossSetOffJson and
                    /// LossRemainSetOffJson: four short-term and three long-term.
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
                    /// Short-term rows list the set-off columns for the other three short-term
                    /// buckets but not for their own bucket. They have no long-term columns, so
                    /// this row has no StclSetoff15Per.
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
                    /// Same pattern: StclSetoff30Per is the column missing here.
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
                    /// StclSetoffAppRate is the column missing here.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// StclSetoffDTAARate is the column missing here.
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
                    /// Long-term rows carry all four short-term set-off columns plus the other two
                    /// long-term ones. Their own bucket's column is absent, here LtclSetOff10Per.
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
                    /// Own-bucket column LtclSetOff20Per is absent.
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
                    /// Own-bucket column LtclSetOffDTAARate is absent. The row still has all four
                    /// short-term columns.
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
                    /// Column set matches InLossSetOffJson. Nothing here derives these values from
                    /// the rows above.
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
                    /// Same seven columns again, filled independently by the caller.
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
                /// All seven properties share one type and are each omitted when null. Only the
                /// buckets that were assigned appear in the output.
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
            /// The detail list is omitted only when null. An empty list is still written as []. The
            /// eight totals are always written and are not summed from the list here.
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
            /// Mirrors Schedule112AJson, with 115AD in the suffixes and the same element type for
            /// its detail list. Entries can therefore move between the two lists without
            /// conversion.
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
            /// <summary>
            /// TotOthSrcNoRaceHorse and IncChargeable are always written. The nested objects and
            /// the three date-range properties appear only when assigned.
            /// </summary>
            public class ScheduleOSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                /// <summary>
                /// The three DateRangeTypeJson properties below are each independently optional.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }
                /// <summary>
                /// Mixes always-written long fields with optional nested objects and lists. Every
                /// scalar amount appears even at 0, while each sub-object or list appears only when
                /// it is non-null.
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// A wrapper object whose only member is the list. A non-null wrapper with a
                    /// null list is written as an empty object {}.
                    /// </summary>
                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// OthNatOfInc and OthAmount have no conditions, so each entry writes
                            /// both keys.
                            /// </summary>
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }
                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBE { get; set; }
                    public long CashCreditsUs68 { get; set; }
                    public long UnExplndInvstmntsUs69 { get; set; }
                    public long UnExplndMoneyUs69A { get; set; }
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    public long UnExplndExpndtrUs69C { get; set; }
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    /// <summary>
                    /// Holds the per-year detail list together with two totals. The totals are
                    /// plain setters and are not recomputed from the list.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// A plain string, written as-is under default settings (null stays
                            /// null). Nothing checks its format.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                        /// <summary>
                        /// For example, entries with IncomeBenefit 100 and 250 do not make this 350
                        /// unless the caller sets it.
                        /// </summary>
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }
                    }
                    public long OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// Always written, like the other scalar amounts in this class.
                    /// </summary>
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// TotalAmtTaxUsDTAASchOs is always written. The NRIOsDTAA wrapper and its list
                    /// are each dropped only when null.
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
                            public class NRIDTAADtlsSchOSJson
                            {
                                /// <summary>
                                /// Each entry always writes DTAAamt and the string fields except
                                /// TaxRescertifiedFlag. The three double rates are also always
                                /// written, so a rate of 0 appears as 0.0.
                                /// </summary>
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                public double RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// The flag key is left out when null or empty. Any other text,
                                /// including whitespace, is written unchanged.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (!string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return true;
                                    else
                                        return false;
                                }
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    /// <summary>
                    /// Holds six plain longs that are all written. TotDeductions is stored as
                    /// given, not calculated from the other five.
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
                    /// <summary>
                    /// These three trailing amounts are always written, unlike the same-named
                    /// properties in IncFromOwnHorseJson, which are conditional.
                    /// </summary>
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long BalanceNoRaceHorse { get; set; }
                }
                /// <summary>
                /// Receipts, DeductSec57 and BalanceOwnRaceHorse are always written. The two middle
                /// amounts appear only when non-zero.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Drops the key only for 0, so a value of 0 is written nowhere, while 10 or
                    /// -10 is written.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same zero test as above, matched by name to ProfitChargTaxUs59.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BalanceOwnRaceHorse { get; set; }
                }
            }
            public partial class ScheduleCYLAJson
            {
                /// <summary>
                /// All nine heads share one wrapper type and are each omitted when null. Every head
                /// that is set nests its figures one level deeper under an IncCYLA key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }
                /// <summary>
                /// Only the IncCYLA property is serialized. The nested IncCYLAJson class
                /// declaration is not a member and adds no key of its own.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    /// <summary>
                    /// Its four longs are always written. IncOfCurYrAfterSetOff is stored as given
                    /// and is not derived from the income and set-off amounts.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// When this is null the head is written as an empty object {}, because the
                    /// head itself is still non-null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }
                }
            }
        }
    }
}
