/*
 * Defines plain data classes that Newtonsoft.Json maps to and from nested JSON objects, each
 * nested class matching one object level and each property one JSON member. Nothing here computes,
 * totals or validates values: callers fill the properties and hand the outer object to the
 * serializer. Output is trimmed in two ways. ShouldSerialize methods drop empty strings or a zero
 * share count, and NullValueHandling.Ignore attributes drop unset object and list members. Int64
 * members carry neither rule, so an unset amount is written as 0 rather than left out.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class DeducClaimInfoJson
                {
                    public partial class DeducClaimDtlsUs54FJson
                    {
                        /// <summary>
                        /// Json.NET looks for a public bool method named ShouldSerialize plus the
                        /// property name and calls it before writing that property. Returning false
                        /// leaves DepositDate out of the JSON object entirely, rather than writing
                        /// null or an empty string.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            // Null and "" both count as empty, so a field never set and one
                            // cleared to "" give the same output. A string of spaces such as "  "
                            // is not empty and is written as it stands.
                            if (!string.IsNullOrEmpty(this.DepositDate)) return true;
                            else return false;
                        }
                        /// <summary>
                        /// AccountNo and IFSC each have their own check, so one can be written
                        /// without the other. For example, AccountNo "123" with IFSC null produces
                        /// only the AccountNo member.
                        /// </summary>
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(this.AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(this.IFSC)) return true;
                            else return false;
                        }
                        /// <summary>
                        /// AmtDeducted has no ShouldSerialize method, so it is always written, with
                        /// 0 when unset, unlike the three optional strings above it.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Holds one row of transfer and purchase dates, cost, deposit and deducted
                    /// amounts. The dates are plain strings with no format check here, and only the
                    /// three deposit strings are dropped when empty.
                    /// </summary>
                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// AmtDeposited is always written even when DepositDate is omitted, so a
                        /// row can show an amount of 0 with no deposit date member at all.
                        /// </summary>
                        public Int64 AmtDeposited { get; set; }
                        public string DepositDate { get; set; }

                        /// <summary>
                        /// Same null-or-empty rule as the other deposit checks. DateofTransfer and
                        /// DateofPurchase have no such method and are written even when null,
                        /// subject to the serializer's own null setting.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(this.DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(this.AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(this.IFSC)) return true;
                            else return false;
                        }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Repeats DeducClaimDtls54GJson member for member with the same suppression
                    /// rules. Because it is a separate type, a member added to or removed from one
                    /// is not reflected in the other.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public Int64 AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(this.DepositDate)) return true;
                            else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(this.AccountNo)) return true;
                            else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(this.IFSC)) return true;
                            else return false;
                        }
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Unlike the three classes above, none of its strings has a ShouldSerialize
                    /// method. A null DateofTransfer or DateofInvestment is therefore written
                    /// according to the serializer's NullValueHandling rather than always being
                    /// dropped.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public String DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public String DateofInvestment { get; set; }
                        public Int64 AmtDeducted { get; set; }
                    }
                }
                /// <summary>
                /// Groups set-off figures into nine object members, one per bucket plus the overall
                /// and remaining totals. None carries NullValueHandling.Ignore, so an unassigned
                /// member follows the serializer's null setting instead of being omitted.
                /// </summary>
                public class CurrYrLossesJson
                {
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg20PerJson InStcg20Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    /// <summary>
                    /// The underscore in InLtcg12_5Per is kept in the JSON member name under
                    /// default naming, so the key reads InLtcg12_5Per.
                    /// </summary>
                    public InLtcg12_5PerJson InLtcg12_5Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// Uses the same six Int64 columns, in the same order, as TotLossSetOffJson and
                    /// LossRemainSetOffJson. All six are written, zeros included.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff12_5Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }

                    public class InStcg15PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Each In bucket lists the short-term set-off columns for the other buckets
                    /// but not its own. This one has 30Per, AppRate and DTAARate but no
                    /// StclSetoff20Per, and ends with CurrYrCapGain.
                    /// </summary>
                    public class InStcg20PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Following the same pattern, StclSetoff30Per is absent here while the 20Per,
                    /// AppRate and DTAARate columns are present.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// StclSetoffAppRate is absent here, while the 20Per, 30Per and DTAARate
                    /// columns are present.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// StclSetoffDTAARate is absent, leaving the 20Per, 30Per and AppRate columns
                    /// plus income and gain.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    public class InLtcg10PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff12_5Per { get; set; }
                        public Int64 LtclSetOff20Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Carries all four short-term columns but only LtclSetOffDTAARate among
                    /// long-term columns, because its own 12_5Per column is absent.
                    /// InLtcgDTAARateJson mirrors this, with LtclSetOff12_5Per but no DTAARate.
                    /// </summary>
                    public class InLtcg12_5PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    public class InLtcg20PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff10Per { get; set; }
                        public Int64 LtclSetOff12_5Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    public class InLtcgDTAARateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff12_5Per { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Same six columns and order as InLossSetOffJson. Each is a separate property
                    /// with no link to the bucket classes, so any total must be filled in by the
                    /// caller.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff12_5Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }

                    /// <summary>
                    /// Shares the six-column shape of TotLossSetOffJson. Values are assigned
                    /// independently and are not derived here from the totals or the buckets.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public Int64 StclSetoff20Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 LtclSetOff12_5Per { get; set; }
                        public Int64 LtclSetOffDTAARate { get; set; }
                    }
                }
                /// <summary>
                /// Holds seven members, one per bucket, each wrapping a single DateRange of type
                /// DateRangeTypeJson. None is marked to be ignored when null.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    public ShortTermUnder20PerJson ShortTermUnder20Per { get; set; }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public LongTermUnder12_5PerJson LongTermUnder12_5Per { get; set; }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

                    public class ShortTermUnder15PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Each wrapper has just the one DateRange member, so the JSON nests one level
                    /// deeper than the range itself, as in
                    /// {"ShortTermUnder20Per":{"DateRange":{...}}}.
                    /// </summary>
                    public class ShortTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder12_5PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                }
            }
            /// <summary>
            /// Pairs a list of section rows with one grand total.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// Ignore drops the list only when it is null. An empty list is still written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                /// <summary>
                /// Always written, 0 included. Nothing in these classes sets it from the
                /// ExemptionAmount values of the rows.
                /// </summary>
                public Int64 ExemptionGrandTotal { get; set; }

                public class ExemptionOrDednUs54DtlsJson
                {
                    public String ExemptionSecCode { get; set; }
                    public Int64 ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// Carries detail rows plus eight Int64 totals with the 112A suffix. The totals are
            /// plain properties and are not computed from the rows here.
            /// </summary>
            public class Schedule112AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                /// <summary>
                /// Being Int64, these totals hold no fraction. A Double row sum assigned here needs
                /// an explicit cast, which in C# truncates toward zero, so 1234.9 becomes 1234.
                /// </summary>
                public Int64 SaleValue112A { get; set; }
                public Int64 CostAcqWithoutIndx112A { get; set; }
                public Int64 AcquisitionCost112A { get; set; }
                public Int64 LTCGBeforelowerB1B2112A { get; set; }
                public Int64 FairMktValueCapAst112A { get; set; }
                public Int64 ExpExclCnctTransfer112A { get; set; }
                public Int64 Deductions112A { get; set; }
                public Int64 Balance112A { get; set; }

                /// <summary>
                /// Row member types are mixed. NumSharesUnits, the per-unit prices, AcquisitionCost
                /// and ExpExclCnctTransfer are Double, while TotSaleValue and the remaining amounts
                /// are Int64. Json.NET writes a whole Double with a decimal point, so 25 units
                /// appears as 25.0 while a TotSaleValue of 25000 appears as 25000.
                /// </summary>
                public class Schedule112ADtlsJson
                {
                    public String ShareOnOrBefore { get; set; }
                    public String ISINCode { get; set; }
                    public String ShareUnitName { get; set; }
                    public Double NumSharesUnits  { get; set; }
                    public Double SalePricePerShareUnit { get; set; }
                    public Int64 TotSaleValue { get; set; }
                    public Int64 CostAcqWithoutIndx { get; set; }
                    public Double AcquisitionCost { get; set; }
                    public Int64 LTCGBeforelower6and11 { get; set; }
                    public Double FairMktValuePerShareunit { get; set; }
                    public Int64 TotFairMktValueCapAst { get; set; }
                    public Double ExpExclCnctTransfer { get; set; }
                    public Int64 TotalDeductions { get; set; }
                    public Int64 Balance { get; set; }
                }
            }
            /// <summary>
            /// Uses the same totals layout as Schedule112AJSon with the 115AD suffix, but its
            /// detail rows hold almost every amount as Double instead of Int64.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                public Int64 SaleValue115AD { get; set; }
                public Int64 CostAcqWithoutIndx115AD { get; set; }
                public Int64 AcquisitionCost115AD { get; set; }
                public Int64 LTCGBeforelowerB1B2115AD { get; set; }
                public Int64 FairMktValueCapAst115AD { get; set; }
                public Int64 ExpExclCnctTransfer115AD { get; set; }
                public Int64 Deductions115AD { get; set; }
                public Int64 Balance115AD { get; set; }

                public class Schedule115ADDtlsJson
                {
                    public String ShareOnOrBefore { get; set; }
                    public String ISINCode { get; set; }
                    public String ShareUnitName { get; set; }
                    public Double NumSharesUnits  { get; set; }
                    /// <summary>
                    /// Omits NumSharesUnits only when it equals exactly 0. A tiny value such as
                    /// 0.0001 is still written, and so is NaN, because NaN != 0 is true.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        if (this.NumSharesUnits != 0) return true;
                        else return false;
                    }
                    public Double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// TotSaleValue and the amounts after it are Double here, so 1500 is written as
                    /// 1500.0. In Schedule112ADtlsJson the same member names are Int64 and would be
                    /// written as 1500.
                    /// </summary>
                    public Double TotSaleValue { get; set; }
                    public Double CostAcqWithoutIndx { get; set; }
                    public Double AcquisitionCost { get; set; }
                    public Double LTCGBeforelower6and11 { get; set; }
                    public Double FairMktValuePerShareunit { get; set; }
                    public Double TotFairMktValueCapAst { get; set; }
                    public Double ExpExclCnctTransfer { get; set; }
                    public Double TotalDeductions { get; set; }
                    public Double Balance { get; set; }
                }
            }
            /// <summary>
            /// Holds a list of rows and two Int64 totals. Rows record dates as strings and
            /// HeadUndIncTaxed as free text, with no check here against allowed values.
            /// </summary>
            public class ScheduleVDAJson
            {
                /// <summary>
                /// A null list is left out, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public Int64 TotIncBusiness { get; set; }
                public Int64 TotIncCapGain { get; set; }
                public class ScheduleVDADtlsJson
                {
                    public String DateofAcquisition { get; set; }
                    public String DateofTransfer { get; set; }
                    public String HeadUndIncTaxed { get; set; }
                    public Int64 AcquisitionCost { get; set; }
                    public Int64 ConsidReceived { get; set; }
                    public Int64 IncomeFromVDA { get; set; }
                }
            }
            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Every object member of this class is marked NullValueHandling.Ignore. Leaving
                /// one null removes its whole JSON object from the output instead of writing, for
                /// example, "IncFrmLottery": null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// TotOthSrcNoRaceHorse and IncChargeable need no null handling because Int64
                /// cannot be null. They are always written, 0 when unset.
                /// </summary>
                public Int64 TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public Int64 IncChargeable { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Mixes Int64 amounts, which are always written, with nested objects and lists
                    /// that are dropped when null. Nothing here adds the detail amounts into their
                    /// gross members, such as InterestGross from the interest lines or
                    /// DividendGross from the dividend lines.
                    /// </summary>
                    public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                    public Int64 DividendGross { get; set; }
                    public Int64 DividendOthThan22e { get; set; }
                    public Int64 Dividend22e { get; set; }
                    public Int64 Dividend22f { get; set; }
                    public Int64 InterestGross { get; set; }
                    public Int64 IntrstFrmSavingBank { get; set; }
                    public Int64 IntrstFrmTermDeposit { get; set; }
                    public Int64 IntrstFrmIncmTaxRefund { get; set; }
                    public Int64 NatofPassThrghIncome { get; set; }
                    public Int64 IntrstSec10XIFirstProviso { get; set; }
                    public Int64 IntrstSec10XISecondProviso { get; set; }
                    public Int64 IntrstSec10XIIFirstProviso { get; set; }
                    public Int64 IntrstSec10XIISecondProviso { get; set; }
                    public Int64 IntrstFrmOthers { get; set; }
                    public Int64 RentFromMachPlantBldgs { get; set; }
                    public Int64 Tot562x { get; set; }
                    public Int64 Aggrtvaluewithoutcons562x { get; set; }
                    public Int64 Immovpropwithoutcons562x { get; set; }
                    public Int64 Immovpropinadeqcons562x { get; set; }
                    public Int64 Anyotherpropwithoutcons562x { get; set; }
                    public Int64 Anyotherpropinadeqcons562x { get; set; }
                    public Int64 FamilyPension { get; set; }
                    public Int64 IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// Null omits the list, while an empty list is written as []. The Int64
                    /// IncomeNotified89AOS above it is written either way.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public Int64 IncomeNotifiedOther89AOS { get; set; }
                    public Int64 IncomeNotifiedPrYr89AOS { get; set; }
                    public Int64 SumRecdPrYrBusTRU562xii { get; set; }
                    public Int64 SumRecdPrYrLifIns562xiii { get; set; }
                    public Int64 AnyOtherIncome { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public Int64 IncChargeableSpecialRates { get; set; }
                    public Int64 LtryPzzlChrgblUs115BB { get; set; }
                    public Int64 IncChrgblUs115BBJ { get; set; }
                    public Int64 IncChrgblUs115BBE { get; set; }
                    public Int64 CashCreditsUs68 { get; set; }
                    public Int64 UnExplndInvstmntsUs69 { get; set; }
                    public Int64 UnExplndMoneyUs69A { get; set; }
                    public Int64 UnDsclsdInvstmntsUs69B { get; set; }
                    public Int64 UnExplndExpndtrUs69C { get; set; }
                    public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public Int64 OthersGross { get; set; }
                    /// <summary>
                    /// OthersGross is a separate Int64 and is not summed from OthersGrossDtls. The
                    /// list itself is omitted only when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public Int64 PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// Deductions is the only object member in this class without
                    /// NullValueHandling.Ignore. A null value therefore follows the serializer's
                    /// own null setting and may appear as "Deductions": null.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }
                    /// <summary>
                    /// Always written, with 0 when unset, like the other Int64 members of this
                    /// class.
                    /// </summary>
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                }
            }
        }
    }
}
