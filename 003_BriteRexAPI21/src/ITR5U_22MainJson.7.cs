/*
 * Defines plain data classes that Newtonsoft.Json turns into and reads back from one nested JSON
 * document: carried-forward losses by year, depreciation and allowance rows, a set of adjustment
 * amounts, deductions per undertaking, tax payment lists and several donation schedules. Under the
 * default contract resolver each property becomes a JSON key of the same name, each object-typed
 * property a nested JSON object, and each List a JSON array. Apart from two
 * ShouldSerializeDateOfFiling methods the classes hold no logic. Totals and detail rows are
 * independent stored fields, so whoever fills these objects has to compute every total before
 * serializing.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore, a year left null is dropped from the JSON
                    /// instead of being written as null, and on reading a missing key leaves the
                    /// property null. The year slots do not share one detail type: this 6th-year
                    /// slot carries only a filing date and one loss amount, the 5th to 2nd years
                    /// use a wider detail, and the previous and current years use the widest.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear2021 and LossCFCurrentAssmntYear2022 are separate
                    /// keys from LossCFCurrentAssmntYear, each with its own CarryFwdLossDetailJson,
                    /// so setting one leaves the others null and omitted.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                    /// <summary>
                    /// From here on the summary properties have no NullValueHandling attribute, so
                    /// a null one follows the serializer settings, which by default write the key
                    /// with an explicit null instead of omitting it.
                    /// </summary>
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    /// <summary>
                    /// This summary uses its own narrower detail with four of the seven loss
                    /// amounts, so it cannot take a LosssummarydetailJSon instance and has to be
                    /// filled field by field.
                    /// </summary>
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                    /// <summary>
                    /// Wraps a nested LossSummaryDetailJson under the key LossSummaryDetail. Its
                    /// fields match LosssummarydetailJSon by name but it is a distinct type, so
                    /// values are copied between the two one field at a time.
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        public class LossSummaryDetailJson
                        {
                            /// <summary>
                            /// Every amount is a long. With default settings an unset amount is
                            /// written as 0 rather than omitted, a missing key on reading leaves 0,
                            /// and a JSON null for one of these keys raises a conversion error
                            /// during deserialization.
                            /// </summary>
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            /// <summary>
                            /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are two distinct keys,
                            /// each written on its own; a value set in one does not appear in the
                            /// other.
                            /// </summary>
                            public long LossFrmSpecBusCF { get; set; }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    /// <summary>
                    /// Carries only TotalHPPTILossCF, the two capital-gain amounts and
                    /// OthSrcLossRaceHorseCF, so its JSON object has four keys where
                    /// CurrentYearLossCF has seven.
                    /// </summary>
                    public class CurrentYearDistrUnitHolderJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    #region ClassForLossCFFromPrev9thYearFromAY
                    /// <summary>
                    /// Wraps a CarryFwdLossDetailSpcfBusJson under the key CarryFwdLossDetail. The
                    /// 8th- and 7th-year wrappers below have the same shape.
                    /// </summary>
                    public class LossCFFromPrev9thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFFromPrev8thYearFromAY
                    public class LossCFFromPrev8thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFFromPrev7thYearFromAY
                    public class LossCFFromPrev7thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion


                    #region ClassForLossCFFromPrev6thYearFromAY
                    /// <summary>
                    /// Uses the narrow CarryFwdLossDetailSpcfBusJson, so this year's JSON holds at
                    /// most DateOfFiling and LossFrmSpecifiedBusCF.
                    /// </summary>
                    public class LossCFFromPrev6thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFFromPrev5thYearFromAY
                    /// <summary>
                    /// The 5th-year to 2nd-year wrappers use CarryFwdLossWithoutSpecBusOSJson,
                    /// which has TotalHPPTILossCF, BrtFwdBusLoss, AdjustAccTax115BADAmt and the
                    /// capital-gain amounts but no LossFrmSpecBusCF or OthSrcLossRaceHorseCF keys.
                    /// </summary>
                    public class LossCFFromPrev5thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFFromPrev4thYearFromAY
                    public class LossCFFromPrev4thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFFromPrev3rdYearFromAY
                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFFromPrev2ndYearFromAY
                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFFromPrevYrToAY
                    /// <summary>
                    /// The previous-year and current-year wrappers use CarryFwdLossDetailJson, the
                    /// only one of the three carry-forward detail types with LossFrmSpecBusCF and
                    /// OthSrcLossRaceHorseCF.
                    /// </summary>
                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFCurrentAssmntYear
                    public class LossCFCurrentAssmntYearJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFCurrentAssmntYear2021
                    public class LossCFCurrentAssmntYear2021Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLossCFCurrentAssmntYear2022
                    public class LossCFCurrentAssmntYear2022Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    #endregion

                    #region ClassForCarryFwdLossWithoutSpecBusOS
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        /// <summary>
                        /// The filing date is kept as text. Nothing here parses or checks its
                        /// format, so whatever string the caller sets is written exactly as given.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its
                        /// ShouldSerialize-plus-property-name pattern and calls it before writing
                        /// DateOfFiling. Returning false for null or an empty string leaves the key
                        /// out, so an unset date never appears as "" or null. It plays no part when
                        /// reading JSON.
                        /// </summary>
                        public Boolean ShouldSerializeDateOfFiling()
                        { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }

                        /// <summary>
                        /// These longs have no such method, so each is written even when it is 0.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                    }
                    #endregion

                    #region ClassForCarryFwdLossDetailSpcfBus
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Uses the same rule as CarryFwdLossWithoutSpecBusOSJson. For example, an
                        /// instance with DateOfFiling "" and LossFrmSpecifiedBusCF 500 serializes
                        /// to an object holding only LossFrmSpecifiedBusCF: 500.
                        /// </summary>
                        public Boolean ShouldSerializeDateOfFiling()
                        { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }

                        public long LossFrmSpecifiedBusCF { get; set; }
                    }
                    #endregion

                    #region ClassForCarryFwdLossDetail
                    public class CarryFwdLossDetailJson
                    {
                        /// <summary>
                        /// This type has no ShouldSerializeDateOfFiling. An empty DateOfFiling is
                        /// therefore written as an empty string, and a null one follows the
                        /// serializer's null setting, unlike the two detail types above.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                    #endregion

                    #region ClassForTotalOfBFLossesEarlierYrs
                    /// <summary>
                    /// Wraps the shared LosssummarydetailJSon under the key LossSummaryDetail, like
                    /// AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson and CurrentAYlossJson.
                    /// </summary>
                    public class TotalOfBFLossesEarlierYrsJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }

                    #endregion

                    #region ClassForAdjTotBFLossInBFLA
                    public class AdjTotBFLossInBFLAJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    #endregion

                    #region ClassForTotalLossCFSummary
                    public class TotalLossCFSummaryJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    #endregion

                    #region ClassForLosssummarydetail
                    /// <summary>
                    /// Shared by TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson,
                    /// TotalLossCFSummaryJson and CurrentAYlossJson, so adding or renaming a field
                    /// here changes all four JSON sections at once. Nothing in these classes sums
                    /// the per-year entries into these amounts.
                    /// </summary>
                    public class LosssummarydetailJSon
                    {
                        public long TotalHPPTILossCF { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                    #endregion

                    #region ClassForCurrentAYloss
                    public class CurrentAYlossJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    #endregion
                }

                /// <summary>
                /// Holds per-year rows plus schedule-wide figures. The figures are plain
                /// auto-properties that this class never derives from the ScheduleUD rows, so the
                /// caller keeps them consistent.
                /// </summary>
                public class ITRScheduleUDJson
                {
                    /// <summary>
                    /// CurrAssYr, like AssYr in each row, is a free string written as given, with
                    /// no format enforced.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }
                    /// <summary>
                    /// A null ScheduleUD is dropped from the JSON, but an empty list is still
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }
                    /// <summary>
                    /// A total such as TotBFUDepritAmt has no getter logic. Adding rows with
                    /// AmtBFUD 100 and 50 leaves it at 0 in the JSON until the caller sets it, for
                    /// example to 150.
                    /// </summary>
                    public long TotBFUDepritAmt { get; set; }
                    public long TotAdjustAccTax115BADAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                    public long TotalBalCFNY { get; set; }

                    #region ClassForScheduleUD
                    /// <summary>
                    /// One element of the ScheduleUD array. Each instance becomes one JSON object
                    /// with all eight keys, amounts of 0 included.
                    /// </summary>
                    public class ScheduleUDJson
                    {
                        public string AssYr { get; set; }
                        public long AmtBFUD { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long AmtDeprSOCY { get; set; }
                        public long BalCFNY { get; set; }
                        public long AmtBFUAllow { get; set; }
                        public long AmtAllowSOCY { get; set; }
                        public long AllowBalCFNY { get; set; }
                    }

                    #endregion
                }

                /// <summary>
                /// A flat object of twelve long amounts, each written even when 0. TotalNetAmt and
                /// TotalNetAmtNegative are independent fields, and no sign logic in this class ties
                /// either one to the other amounts.
                /// </summary>
                public class ScheduleICDSJson
                {
                    public long AccPolicyAmt { get; set; }
                    public long InventoriesValue { get; set; }
                    public long ConstContractsAmt { get; set; }
                    public long RevenueRcgAmt { get; set; }
                    public long TangibleFixedAsset { get; set; }
                    public long ForeignExgRates { get; set; }
                    public long GovtGrants { get; set; }
                    public long Securities { get; set; }
                    public long BorrowingCosts { get; set; }
                    public long ProvAssets { get; set; }
                    public long TotalNetAmt { get; set; }
                    public long TotalNetAmtNegative { get; set; }
                }

                /// <summary>
                /// Nests four levels: DeductSEZ, then DedUs10Detail, then Undertaking, then the
                /// DedFromUndertakingWithAy array. None of these properties ignores nulls, so a
                /// missing level is written as null under default settings, and readers must
                /// null-check each level after deserializing.
                /// </summary>
                public class Schedule10AAJson
                {
                    public DeductSEZJson DeductSEZ { get; set; }
                    public class DeductSEZJson
                    {
                        public DedUs10DetailJson DedUs10Detail { get; set; }
                        public class DedUs10DetailJson
                        {
                            public UndertakingJson Undertaking { get; set; }
                            /// <summary>
                            /// TotalDedUs10Sub sits beside Undertaking, not inside it, and is a
                            /// stored value rather than the sum of the DedUs10Sub entries.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }
                            public class UndertakingJson
                            {
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
                                #region ClassForDedFromUndertakingWithAy
                                public class DedFromUndertakingWithAyJson
                                {
                                    /// <summary>
                                    /// AssmtYrUnit and UndertakingDesc are free strings copied into
                                    /// the JSON unchanged.
                                    /// </summary>
                                    public string AssmtYrUnit { get; set; }
                                    public string UndertakingDesc { get; set; }
                                    public long DedUs10Sub { get; set; }
                                }
                                #endregion
                            }
                        }

                    }

                }

                /// <summary>
                /// Collects head-wise income, updated totals and payable or refundable amounts as
                /// independent long fields, plus two optional payment schedules. No field here is
                /// computed from another.
                /// </summary>
                public class PartB_ATIJson
                {
                    public HeadOfIncJson HeadOfInc { get; set; }
                    public long LatestTotInc { get; set; }
                    public long UpdatedTotInc { get; set; }
                    public long AmtPayable { get; set; }
                    public long AmtRefundable { get; set; }
                    public long LastAmtPayable { get; set; }
                    public long Refund { get; set; }
                    public long TotRefund { get; set; }
                    public long FeeIncUS234F { get; set; }
                    public long RegAssessementTAX { get; set; }
                    public long AggrLiabilityRefund { get; set; }
                    public long AggrLiabilityNoRefund { get; set; }
                    public long AddtnlIncTax { get; set; }
                    public long NetPayable { get; set; }
                    public long TaxUS140B { get; set; }
                    public long TaxDue10_11 { get; set; }

                    /// <summary>
                    /// Both payment schedules are dropped from the JSON when null, so leaving them
                    /// unset removes the keys instead of writing empty objects.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT1Json ScheduleIT1 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT2Json ScheduleIT2 { get; set; }

                    #region ClassForScheduleIT1
                    /// <summary>
                    /// ScheduleIT1Json and ScheduleIT2Json differ only in the wrapper key,
                    /// TaxPayment1 versus TaxPayment2. Both hold a list of the shared
                    /// TaxPaymentsJson rows and a Total that the caller sets.
                    /// </summary>
                    public class ScheduleIT1Json
                    {
                        public TaxPayment1Json TaxPayment1 { get; set; }
                        public long Total { get; set; }
                        public class TaxPayment1Json
                        {
                            /// <summary>
                            /// This list has no null-ignore attribute, so a null TaxPayments
                            /// follows the serializer settings, while an empty list becomes [].
                            /// </summary>
                            public List<TaxPaymentsJson> TaxPayments { get; set; }
                        }
                    }
                    #endregion

                    #region ClassForScheduleIT2
                    public class ScheduleIT2Json
                    {
                        public TaxPayment2Json TaxPayment2 { get; set; }
                        public long Total { get; set; }
                        public class TaxPayment2Json
                        {
                            public List<TaxPaymentsJson> TaxPayments { get; set; }
                        }
                    }
                    #endregion

                    #region ClassForTaxPayments
                    public class TaxPaymentsJson
                    {
                        /// <summary>
                        /// No JsonProperty name is given, so the JSON key keeps the lower-case
                        /// spelling slno.
                        /// </summary>
                        public long slno { get; set; }
                        /// <summary>
                        /// BSRCode is a string, so any leading zeros survive serialization.
                        /// SrlNoOfChaln is a long and is written as a bare number.
                        /// </summary>
                        public string BSRCode { get; set; }
                        /// <summary>
                        /// DateDep is passed through as text, and no date conversion or validation
                        /// happens.
                        /// </summary>
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                    }
                    #endregion

                    #region ClassForHeadOfInc
                    /// <summary>
                    /// Total is stored, not summed. For example, IncomeFromHP 100 and IncomeFromBP
                    /// 200 still serialize Total as 0 unless the caller sets it to 300.
                    /// </summary>
                    public class HeadOfIncJson
                    {
                        public long IncomeFromHP { get; set; }
                        public long IncomeFromBP { get; set; }
                        public long IncomeFromCG { get; set; }
                        public long IncomeFromOS { get; set; }
                        public long Total { get; set; }
                    }
                    #endregion
                }

                /// <summary>
                /// Holds four donation groups, each dropped from the JSON when null, followed by
                /// four schedule-wide totals that are written as numbers even when 0.
                /// </summary>
                public class Schedule80GJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }

                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }

                    #region ClassForDon100Percent
                    public class Don100PercentJson
                    {
                        /// <summary>
                        /// A null DoneeDetail list is omitted. The four totals below are
                        /// independent longs, so the caller sums the cash, other-mode and eligible
                        /// amounts across donees.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }
                    #endregion

                    #region ClassForDon50PercentNoApprReqd
                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }
                    #endregion

                    #region ClassForDon100PercentApprReqd
                    /// <summary>
                    /// The cash and other-mode totals carry ApprReqd in their keys, while the
                    /// overall and eligible totals use the same key names as Don100PercentJson.
                    /// Renaming either property changes the JSON key it is written under.
                    /// </summary>
                    public class Don100PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentApprReqdCash { get; set; }
                        public long TotDon100PercentApprReqdOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }
                    #endregion

                    #region ClassForDon50PercentApprReqd
                    public class Don50PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentApprReqdCash { get; set; }
                        public long TotDon50PercentApprReqdOtherMode { get; set; }
                        public long TotDon50PercentApprReqd { get; set; }
                        public long TotElgDon50PercentApprReqd { get; set; }
                    }
                    #endregion

                    #region ClassForDoneeDetail
                    /// <summary>
                    /// Shared by all four donation groups. DonationAmtCash, DonationAmtOtherMode,
                    /// DonationAmt and DonationElgAmt are separate stored values, and DonationAmt
                    /// is not derived from the other two here.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        /// <summary>
                        /// DoneePAN is free text, and this class applies no format check.
                        /// </summary>
                        public string DoneePAN { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                    }
                    #endregion
                }

                public class Schedule80GGAJson
                {
                    /// <summary>
                    /// Unlike the donee lists in Schedule80GJson, this list does not ignore nulls,
                    /// so a null list follows the serializer settings instead of being omitted.
                    /// </summary>
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    #region ClassForDonationDtlsSciRsrchRuralDev
                    public class DonationDtlsSciRsrchRuralDevJson
                    {
                        /// <summary>
                        /// RelevantClauseUndrDedClaimed is a plain string, and which values are
                        /// accepted is not checked here.
                        /// </summary>
                        public string RelevantClauseUndrDedClaimed { get; set; }
                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long EligibleDonationAmt { get; set; }
                    }
                    #endregion
                }

                public class Schedule80RAJson
                {
                    /// <summary>
                    /// The row amounts in this schedule are strings while its four totals are
                    /// longs, so the caller converts between them when filling the totals.
                    /// </summary>
                    public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                    public long TotalDonationAmtCash80RA { get; set; }
                    public long TotalDonationAmtOtherMode80RA { get; set; }
                    public long TotalDonationsUs80RA { get; set; }
                    public long TotalEligibleDonationAmt80RA { get; set; }

                    #region ClassForDonationDtlsRsrchAssctn
                    public class DonationDtlsRsrchAssctnJson
                    {

                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        /// <summary>
                        /// These amounts are strings, so they are written as quoted JSON strings,
                        /// unlike the long amounts in Schedule80GGA rows. Whatever text is set,
                        /// including an empty string, goes out unchanged.
                        /// </summary>
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                    #endregion
                }

                public partial class Schedule80_IAJson
                {
                    /// <summary>
                    /// Sch80SectionCode is a free string with no fixed set of values enforced here.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// Neither deduction object ignores nulls, so one left unset is written as null
                    /// under default settings.
                    /// </summary>
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                    /// <summary>
                    /// TotSchedule80_IA is a stored total and is not computed from the two
                    /// deduction objects.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }

                    #region ClassForDeductUs80_IA_4_i
                    public partial class DeductUs80_IA_4_iJson
                    {
                        /// <summary>
                        /// Sch80LocOrDescCode is plain text written as given.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                    }
                    #endregion
                }
            }
        }
    }
}
