/*
 * Holds part of an income-tax return as nested plain classes that Newtonsoft.Json writes to and
 * reads from JSON, covering capital-gain deduction claims, carried-forward and current-year loss
 * set-off, dated gain breakdowns, the 112A, 115AD and VDA schedules, and other-source income. The
 * classes hold data only and have no logic. The serializer walks the graph from the outer classes
 * into the nested objects and lists. Two rules shape the output: members marked
 * NullValueHandling.Ignore are dropped when null, and ShouldSerialize methods drop chosen fields
 * when they are zero or empty. Every other field is always written, so zero amounts still appear
 * as 0.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        public partial class ITRJson{
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class UnutilizedCgPrvYrLtcgJson
                    {
                        /// <summary>
                        /// One row of unused earlier-year long-term gain. PrvYrInWhichAsstTrnsfrd,
                        /// SectionClmd and AmtUnutilized are always written. YrInWhichAssetAcq and
                        /// AmtUtilized appear only when set, so a row with nothing utilized has no
                        /// AmtUtilized key at all.
                        /// </summary>
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            public string YrInWhichAssetAcq { get; set; }
                            /// <summary>
                            /// Newtonsoft calls a public bool method named ShouldSerialize plus the
                            /// property name before it writes that property, and skips the property
                            /// when the method returns false. Here both null and "" give false, so
                            /// the key is left out. A string of spaces is not empty, so it is still
                            /// written.
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!string.IsNullOrEmpty(YrInWhichAssetAcq)) return true; else return false;
                            }
                            public Int64 AmtUtilized { get; set; }
                            /// <summary>
                            /// Any non-zero value is written, negative values included, and only 0
                            /// is omitted. For example, AmtUtilized = 0 returns false and no key is
                            /// written, while 150000 returns true and the output has "AmtUtilized":
                            /// 150000. When reading, a missing key leaves the property at its
                            /// default of 0, so an omitted key and a zero read back the same.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0) return true; else return false;
                            }
                            /// <summary>
                            /// No ShouldSerialize method covers this amount, so it is written even
                            /// when it is 0.
                            /// </summary>
                            public Int64 AmtUnutilized { get; set; }
                        }

                    }
                    /// <summary>
                    /// Wraps the list of treaty-rate rows for long-term gains. When the list is
                    /// null, the NRIDTAADtls key is left out rather than written as null.
                    /// </summary>
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                        /// <summary>
                        /// One treaty row. Amounts are whole Int64 values, while the three rates
                        /// are double and can carry fractions. Values are stored as given; the
                        /// class does not tie ApplicableRate to RateAsPerTreaty or RateAsPerITAct.
                        /// Every field is always written.
                        /// </summary>
                        public class NRIDTAADtlsJson
                        {
                            public Int64 DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            public double RateAsPerTreaty { get; set; }
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            public double ApplicableRate { get; set; }
                        }
                    }

                    /// <summary>
                    /// Exemption rows under the sale-of-land heading, plus their grand total.
                    /// ExemptionGrandTotal is its own stored value and is not summed from the list,
                    /// so whoever fills the rows must set it too. With a null list, only the total
                    /// is written.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        public Int64 ExemptionGrandTotal { get; set; }

                        /// <summary>
                        /// Pairs a section code with the amount claimed under it. Both fields are
                        /// always written.
                        /// </summary>
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }
                            public Int64 ExemptionAmount { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Groups deduction claims by section, one list per section, plus TotDeductClaim.
                /// Each list is omitted when null, so a claim under one section gives JSON with
                /// just that list and the total. TotDeductClaim is stored rather than computed from
                /// the lists, and it is always written, 0 included.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// The 54 and 54F lists share DeducClaimDtls54n54FJson, so any change to that
                    /// class changes the JSON of both lists.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }

                    /// <summary>
                    /// This list uses DeducClaimDtls115FJson. Unlike the 54EC row type, that class
                    /// has no ShouldSerialize methods.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }

                    public Int64 TotDeductClaim { get; set; }

                    /// <summary>
                    /// Row type for both the 54 and 54F lists. DateofTransfer and AmtDeducted are
                    /// always written. The house cost, purchase date, deposit amount, deposit date,
                    /// account number and IFSC are each written only when non-zero or non-empty. So
                    /// a claim that only bought a house emits no deposit keys, and a claim that
                    /// only deposited emits no purchase keys.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {

                        public string DateofTransfer { get; set; }

                        public Int64 CostofNewResHouse { get; set; }
                        /// <summary>
                        /// For example, CostofNewResHouse = 0 returns false and the key is absent,
                        /// while 3500000 returns true and the value is written.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0) return true; else return false;
                        }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase)) return true; else return false;
                        }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0) return true; else return false;
                        }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate)) return true; else return false;
                        }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// AccountNo and IFSC are only tested for null or empty; their format is
                        /// not checked here.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo)) return true; else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC)) return true; else return false;
                        }
                        /// <summary>
                        /// Always written, zero included, because no ShouldSerialize method covers
                        /// it.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Row type for 54B claims. It has the same layout as the 54/54F row, with
                    /// CostofNewAgriLand in place of the house cost. The same rule holds: the
                    /// optional fields disappear at 0 or empty, while DateofTransfer and
                    /// AmtDeducted always appear.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAgriLand { get; set; }
                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0) return true; else return false;
                        }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase)) return true; else return false;
                        }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate)) return true; else return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo)) return true; else return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC)) return true; else return false;
                        }
                        public Int64 AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0) return true; else return false;
                        }
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Row type for the 54EC list. AmtInvested and DateofInvestment are omitted at
                    /// 0 or empty. DateofTransfer and AmtDeducted are always written.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0) return true; else return false;
                        }
                        public string DateofInvestment { get; set; }
                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (!string.IsNullOrEmpty(DateofInvestment)) return true; else return false;
                        }

                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Row type for the 115F list. It has no ShouldSerialize methods, so all four
                    /// fields are emitted. A zero amount is written as 0. A null date string
                    /// follows the serializer's null handling, which under default settings writes
                    /// null.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }

                        public Int64 AmtDeducted { get; set; }
                    }
                }
                /// <summary>
                /// Current-year loss set-off grid. Each In* object is one row for a gain category,
                /// holding CurrYearIncome, the loss set off against it from other categories, and
                /// CurrYrCapGain. Each row and summary object is dropped when null, so a partly
                /// filled grid serializes without null placeholders. All values are stored numbers;
                /// nothing here computes a row or column total.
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
                    /// InLossSetOff, TotLossSetOff and LossRemainSetOff share the same seven loss
                    /// columns, one per category, so they line up column by column.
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
                    /// A row never has a column for its own category. This 15Per row has no
                    /// StclSetoff15Per, the 30Per row has no StclSetoff30Per, and so on through the
                    /// DTAA rows.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    public class InStcg30PerJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    public class InStcgAppRateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    public class InStcgDTAARateJson
                    {
                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Each long-term row carries all four short-term loss columns plus the two
                    /// other long-term columns. Short-term rows carry no long-term columns, so this
                    /// model never places a long-term loss against a short-term gain.
                    /// </summary>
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
                    /// Same seven columns as InLossSetOffJson. The values are whatever the caller
                    /// stores; nothing here derives them from the rows above.
                    /// </summary>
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

                    /// <summary>
                    /// Same column order as TotLossSetOffJson. No link to InLossSetOff or
                    /// TotLossSetOff is enforced when values are set.
                    /// </summary>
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
                /// Breaks gains down by date range, with one DateRangeTypeJson per rate category;
                /// the same type is reused for every entry. A category left null is omitted. The
                /// categories follow the loss grid's seven and add VDATrnsfGainsUnder30Per.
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
            /// Schedule 112A holds a row list and eight totals. The totals are stored separately
            /// and always written, even when the list is null and dropped, so whoever fills the
            /// rows must also set totals that match them.
            /// </summary>
            public class Schedule112AJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
                public Int64 SaleValue112A { get; set; }
                public Int64 CostAcqWithoutIndx112A { get; set; }
                public Int64 AcquisitionCost112A { get; set; }
                public Int64 LTCGBeforelowerB1B2112A { get; set; }
                public Int64 FairMktValueCapAst112A { get; set; }
                public Int64 ExpExclCnctTransfer112A { get; set; }
                public Int64 Deductions112A { get; set; }
                public Int64 Balance112A { get; set; }
            }
            /// <summary>
            /// Mirrors Schedule112AJson field for field, using a 115AD suffix and the same row
            /// type, Schedule112A115ADTypeJson. Any change to that row type therefore affects both
            /// schedules.
            /// </summary>
            public class Schedule115ADJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }
                public Int64 SaleValue115AD { get; set; }
                public Int64 CostAcqWithoutIndx115AD { get; set; }
                public Int64 AcquisitionCost115AD { get; set; }
                public Int64 LTCGBeforelowerB1B2115AD { get; set; }
                public Int64 FairMktValueCapAst115AD { get; set; }
                public Int64 ExpExclCnctTransfer115AD { get; set; }
                public Int64 Deductions115AD { get; set; }
                public Int64 Balance115AD { get; set; }
            }
            /// <summary>
            /// VDA schedule, made of rows plus TotIncCapGain. The total is stored, not summed, and
            /// is always written.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public Int64 TotIncCapGain { get; set; }

                /// <summary>
                /// One VDA transaction. Both dates are plain strings, and every field is always
                /// written. IncomeFromVDA is stored as given, not worked out from ConsidReceived
                /// and AcquisitionCost.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public Int64 AcquisitionCost { get; set; }
                    public Int64 ConsidReceived { get; set; }
                    public Int64 IncomeFromVDA { get; set; }
                }
            }
            public partial class ScheduleOSJson
            {
                /// <summary>
                /// Other-source income. Each nested object and date-range member here is omitted
                /// when null, except DividendIncUs115AC and NOT89A.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// Both totals are non-nullable Int64 values and are always written, 0 included.
                /// Neither is computed from the nested objects.
                /// </summary>
                public Int64 TotOthSrcNoRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public Int64 IncChargeable { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmOnGames { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1aA { get; set; }
                /// <summary>
                /// This member has no NullValueHandling attribute, unlike its neighbours, so a null
                /// value follows the serializer settings; under the defaults it is written as null.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }
                /// <summary>
                /// Also has no attribute, so it behaves like DividendIncUs115AC when null.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }


                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Breakdown of other-source income. Every Int64 member is always written. Only
                    /// the five attributed reference members are dropped when null: the 89A list,
                    /// OthersInc, TaxAccumulatedBalRecPF and the two gross-details lists. Gross
                    /// figures such as DividendGross and InterestGross sit beside their parts as
                    /// separate stored values, and no sum is computed here.
                    /// </summary>
                    public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                    public Int64 DividendGross { get; set; }
                    public Int64 DividendOthThan22e { get; set; }
                    public Int64 Dividend22e { get; set; }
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
                    /// When this list is null it is dropped, but the IncomeNotified89AOS,
                    /// IncomeNotifiedOther89AOS and IncomeNotifiedPrYr89AOS amounts around it are
                    /// still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public Int64 IncomeNotifiedOther89AOS { get; set; }
                    public Int64 IncomeNotifiedPrYr89AOS { get; set; }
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
                    public Int64 SumRecdPrYrBusTRU562xii { get; set; }
                    public Int64 SumRecdPrYrLifIns562xiii { get; set; }
                    public Int64 UnDsclsdInvstmntsUs69B { get; set; }
                    public Int64 UnExplndExpndtrUs69C { get; set; }
                    public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public Int64 OthersGross { get; set; }

                    /// <summary>
                    /// The two detail lists are dropped when null, while OthersGross and
                    /// PassThrIncOSChrgblSplRate stay in the output as stored numbers, 0 included.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public Int64 PassThrIncOSChrgblSplRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                }

            }
        }
    }
}
