/*
 * Declares nested Newtonsoft.Json data classes for the ScheduleCGFor23Json, DeducClaimInfoJson,
 * CurrYrLossesJson, AccruOrRecOfCGJson, Schedule112AJson, Schedule115ADJson, ScheduleVDAJson and
 * ScheduleOSJson sections, which a serializer maps to and from JSON by property name. The classes
 * only hold values: nothing here computes a balance or total, checks that parts add up, or
 * validates dates, which stay plain strings. Output shape is set two ways:
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a null child object or list,
 * and ShouldSerializeX methods, which Json.NET calls before writing property X, drop chosen
 * amounts when zero and chosen dates when null or empty. These rules act only on writing; on
 * reading, an absent key leaves the default 0 or null.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR2U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// Three flat amounts with no attribute or hook, so each is written even when
                    /// 0. BalanceCG is stored as given, not derived: with LTCGWithoutBenefit 100000
                    /// and DeductionUs54F 20000 it stays 0 unless a caller sets it to 80000.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long BalanceCG { get; set; }
                    }

                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// Ignore applies only to null: a null list drops the NRIOnSec112and115Dtls
                        /// key entirely, while an empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        /// <summary>
                        /// One list entry. SectionCode is free text that is never checked here, so
                        /// duplicate or unknown codes pass through unchanged; the long amounts have
                        /// no hooks and are written even when 0.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }

                            public long FullValueConsdRecvUnqshr { get; set; }

                            public long FairMrktValueUnqshr { get; set; }

                            public long FullValueConsdSec50CA { get; set; }

                            public long FullValueConsdOthUnqshr { get; set; }

                            public long FullConsideration { get; set; }

                            /// <summary>
                            /// Only this nested object is dropped when null; the long fields around
                            /// it are always written, so an entry with nothing set still serializes
                            /// as a set of zeros.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }

                            public long DeductionUs54F { get; set; }

                            public long CapgainonAssets { get; set; }
                        }
                    }

                    /// <summary>
                    /// Two parallel groups of sale, deduction and balance amounts. Neither balance
                    /// is computed from its sale and deduction, and all six values are written even
                    /// when 0.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }

                        public long DednSpecAssetus115 { get; set; }

                        public long BalonSpeciAsset { get; set; }

                        public long SaleOtherSpecAsset { get; set; }

                        public long DednOtherSpecAssetus115 { get; set; }

                        public long BalOtherthanSpecAsset { get; set; }
                    }

                    /// <summary>
                    /// Has the same amount fields as NRIOnSec112and115DtlsJson but no SectionCode.
                    /// The two are separate types, so a field added to or renamed in one does not
                    /// change the other or its JSON keys.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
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

                    /// <summary>
                    /// Wraps a single list whose null value drops the UnutilizedCgPrvYrDtls key; an
                    /// empty list is written as [].
                    /// </summary>
                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            /// <summary>
                            /// These year values are plain strings with no format check, so
                            /// whatever text is assigned is written as is.
                            /// </summary>
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }

                            public string SectionClmd { get; set; }

                            public string YrInWhichAssetAcq { get; set; }

                            /// <summary>
                            /// Json.NET calls this by name before writing YrInWhichAssetAcq. Null
                            /// or "" omits the key, but a single space is written, because
                            /// IsNullOrEmpty does not trim. Renaming the property without renaming
                            /// this method silently stops the check.
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!string.IsNullOrEmpty(YrInWhichAssetAcq))
                                    return true;
                                else
                                    return false;
                            }

                            public long AmtUtilized { get; set; }

                            /// <summary>
                            /// Omits AmtUtilized only when exactly 0: 5000 is written, and so is
                            /// -500, since the test is != 0 rather than &gt; 0.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0)
                                    return true;
                                else
                                    return false;
                            }

                            /// <summary>
                            /// No hook here, so AmtUnutilized is written even when 0, unlike
                            /// AmtUtilized just above; an entry with both at 0 shows only
                            /// AmtUnutilized: 0.
                            /// </summary>
                            public long AmtUnutilized { get; set; }
                        }
                    }

                    /// <summary>
                    /// Wraps a list of NRIDTAADtlsJson entries; a null list drops the NRIDTAADtls
                    /// key, an empty one is written as [].
                    /// </summary>
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                        /// <summary>
                        /// Amounts are long while the three rates are double, so fractional rates
                        /// survive a round trip. Json.NET writes a whole double with a decimal
                        /// point, for example 10 as 10.0. ApplicableRate is not derived from
                        /// RateAsPerTreaty or RateAsPerITAct here.
                        /// </summary>
                        public class NRIDTAADtlsJson
                        {
                            public long DTAAamt { get; set; }

                            public string ItemNoincl { get; set; }

                            public string CountryName { get; set; }

                            /// <summary>
                            /// CountryName and CountryCodeExcludingIndia are independent strings;
                            /// nothing keeps them consistent with each other.
                            /// </summary>
                            public string CountryCodeExcludingIndia { get; set; }

                            public string DTAAarticle { get; set; }

                            public double RateAsPerTreaty { get; set; }

                            /// <summary>
                            /// This flag is a string, not a bool, so any text is accepted and
                            /// written unchanged.
                            /// </summary>
                            public string TaxRescertifiedFlag { get; set; }

                            public string SecITAct { get; set; }

                            public double RateAsPerITAct { get; set; }

                            public double ApplicableRate { get; set; }
                        }
                    }

                    /// <summary>
                    /// ExemptionGrandTotal is not summed from the list: with two entries of 30000
                    /// and 20000 it stays at whatever was assigned, 0 by default, rather than
                    /// 50000.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                        public long ExemptionGrandTotal { get; set; }

                        /// <summary>
                        /// ExemptionSecCode is unchecked free text, so duplicate codes in the list
                        /// are kept as separate entries.
                        /// </summary>
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }

                            public long ExemptionAmount { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Six lists, each dropped when null. DeducClaimDtlsUs54 and DeducClaimDtlsUs54F
                /// share DeducClaimDtls54n54FJson, so both get the same omission rules.
                /// DeducClaimDtlsUs54EC uses a type with hooks on AmtInvested and DateofInvestment,
                /// while DeducClaimDtlsUs115F uses DeducClaimDtls115FJson, which has none.
                /// TotDeductClaim is not summed from the lists.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DeducClaimDtls54GBJson> DeducClaimDtlsUs54GB { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }

                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// DateofTransfer and AmtDeducted have no hooks and are always written.
                    /// CostofNewResHouse, DateofPurchase and AmtDeposited drop out when 0 or empty,
                    /// so an entry with only AmtDeposited 50000 set writes DateofTransfer,
                    /// AmtDeposited and AmtDeducted but no purchase fields.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }

                        public long CostofNewResHouse { get; set; }

                        /// <summary>
                        /// Zero means absent here: a real cost of 0 cannot be written, since 0 and
                        /// unset look the same to this test.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0)
                                return true;
                            else
                                return false;
                        }

                        public string DateofPurchase { get; set; }

                        /// <summary>
                        /// Null or "" omits DateofPurchase; any other text, including a malformed
                        /// date, is written.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }

                        public long AmtDeposited { get; set; }

                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same rules as DeducClaimDtls54n54FJson, with CostofNewAgriLand in place of
                    /// CostofNewResHouse; the types are separate, so a change to one hook does not
                    /// reach the other.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }

                        public long CostofNewAgriLand { get; set; }

                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0)
                                return true;
                            else
                                return false;
                        }

                        public string DateofPurchase { get; set; }

                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }

                        public long AmtDeposited { get; set; }

                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// AmtInvested is omitted when 0 and DateofInvestment when null or empty, while
                    /// DateofTransfer and AmtDeducted are always written.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }

                        public long AmtInvested { get; set; }

                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0)
                                return true;
                            else
                                return false;
                        }

                        public string DateofInvestment { get; set; }

                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (!string.IsNullOrEmpty(DateofInvestment))
                                return true;
                            else
                                return false;
                        }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// EligibleCompPAN, AmtUtlzdEqShares and DateofSubscription have no hooks, so
                    /// AmtUtlzdEqShares is written even when 0. Only CostofNewPlantMach,
                    /// DateofPurchase and AmtDeposited drop out when 0 or empty.
                    /// </summary>
                    public class DeducClaimDtls54GBJson
                    {
                        public string DateofTransfer { get; set; }

                        public string EligibleCompPAN { get; set; }

                        public long AmtUtlzdEqShares { get; set; }

                        public string DateofSubscription { get; set; }

                        public long CostofNewPlantMach { get; set; }

                        public bool ShouldSerializeCostofNewPlantMach()
                        {
                            if (CostofNewPlantMach != 0)
                                return true;
                            else
                                return false;
                        }

                        public string DateofPurchase { get; set; }

                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }

                        public long AmtDeposited { get; set; }

                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Unlike DeducClaimDtls54ECn115FJson, this type has no hooks, so AmtInvested 0
                    /// and every other field are always written.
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
                /// Ten row objects, each dropped when null. InLossSetOff, TotLossSetOff and
                /// LossRemainSetOff share the same seven set-off columns. Each InStcg row carries
                /// CurrYearIncome, CurrYrCapGain and the three short-term set-off columns other
                /// than its own rate, and each InLtcg row carries all four short-term columns plus
                /// the two long-term columns other than its own.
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
                    /// Seven set-off amounts, all written even when 0; the same column set appears
                    /// in TotLossSetOffJson and LossRemainSetOffJson.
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
                    /// Has no StclSetoff15Per column, only the other three short-term ones.
                    /// CurrYrCapGain is stored as given and is not computed from CurrYearIncome and
                    /// the set-offs.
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
                    /// Same shape as InStcg15PerJson with StclSetoff15Per in place of
                    /// StclSetoff30Per, so the row's own rate is again the missing column.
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
                    /// Carries the 15Per, 30Per and DTAARate short-term columns and omits its own
                    /// StclSetoffAppRate.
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
                    /// Carries the 15Per, 30Per and AppRate short-term columns and omits its own
                    /// StclSetoffDTAARate.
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
                    /// All four short-term columns, plus LtclSetOff20Per and LtclSetOffDTAARate;
                    /// there is no LtclSetOff10Per column for its own rate.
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
                    /// All four short-term columns, plus LtclSetOff10Per and LtclSetOffDTAARate;
                    /// LtclSetOff20Per is left out.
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
                    /// All four short-term columns, plus LtclSetOff10Per and LtclSetOff20Per;
                    /// LtclSetOffDTAARate is left out.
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
                    /// Not summed from the In rows above; each column holds whatever was assigned,
                    /// 0 by default.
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
                    /// Stored independently of InLossSetOff and TotLossSetOff; no difference
                    /// between them is computed here.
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
                /// Eight DateRangeTypeJson slots, each with Ignore, so only the slots that were
                /// assigned appear in the output.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson VDATrnsfGainsUnder30Per { get; set; }
                }
            }

            /// <summary>
            /// Totals sit beside a list of Schedule112A115ADTypeJson rows. None of the eight totals
            /// is summed from the rows, and all are written even when 0; only the list is dropped
            /// when null.
            /// </summary>
            public class Schedule112AJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }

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
            /// Uses the same row type as Schedule112AJson; only the 115AD suffix on the property
            /// names differs, which is what gives the two sections their distinct JSON keys.
            /// </summary>
            public class Schedule115ADJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }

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
            /// TotIncCapGain is stored as given and not summed from ScheduleVDADtls; a null list
            /// drops its key.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                public long TotIncCapGain { get; set; }

                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Both dates are plain strings; nothing here parses them or checks that
                    /// acquisition comes before transfer.
                    /// </summary>
                    public string DateofAcquisition { get; set; }

                    public string DateofTransfer { get; set; }

                    public string HeadUndIncTaxed { get; set; }

                    public long AcquisitionCost { get; set; }

                    public long ConsidReceived { get; set; }

                    /// <summary>
                    /// IncomeFromVDA is not derived from AcquisitionCost or ConsidReceived; all
                    /// three amounts are written even when 0.
                    /// </summary>
                    public long IncomeFromVDA { get; set; }
                }
            }

            public partial class ScheduleOSJson
            {
                /// <summary>
                /// Nested objects here are dropped when null, while TotOthSrcNoRaceHorse and
                /// IncChargeable are long and always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }

                public long TotOthSrcNoRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }

                public long IncChargeable { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }

                /// <summary>
                /// Unlike its neighbours, this property has no Ignore attribute, so whether a null
                /// DividendIncUs115AC is written depends on the serializer's settings.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }

                /// <summary>
                /// NOT89A also lacks the Ignore attribute and follows the serializer's null
                /// handling, like DividendIncUs115AC.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }

                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every field in this class is a long with no hook, so each is written even
                    /// when 0. DividendGross and InterestGross are stored as given, not computed
                    /// from the dividend and interest fields after them.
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
                    /// Tot562x and Aggrtvaluewithoutcons562x are stored independently; no relation
                    /// between them is kept here.
                    /// </summary>
                    public long Tot562x { get; set; }

                    public long Aggrtvaluewithoutcons562x { get; set; }
                }
            }
        }
    }
}
