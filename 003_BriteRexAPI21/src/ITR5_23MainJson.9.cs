/*
 * Describes, as plain nested classes with auto-properties, the JSON shape of several return
 * schedules: loss carry-forward, unabsorbed depreciation, ICDS adjustments, and deductions under
 * 10AA, 80G, 80GGA, 80RA, 80-IA and 80-IB. Newtonsoft.Json turns each public property into a JSON
 * key with the property's own name, so renaming a property changes the key while renaming a class
 * does not. No class computes, validates or cross-checks anything: every total is stored exactly
 * as set, and summary objects and detail rows are filled independently by whichever code builds or
 * reads them. Output shape is steered only by NullValueHandling.Ignore attributes, which drop null
 * members, and by two ShouldSerializeDateOfFiling methods.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// Loss Carry Forward
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                    /// <summary>
                    /// The attribute overrides the serializer's own null setting for this member
                    /// alone, so a year left null produces no LossCFCurrentAssmntYear2021 key at
                    /// all rather than a null one; on reading, an absent key simply leaves the
                    /// property null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                    /// <summary>
                    /// Same omission rule as the 2021 entry; the 2022 wrapper has the same single
                    /// CarryFwdLossDetail member but is a separate class, so the wrapper objects
                    /// are not interchangeable, though their inner CarryFwdLossDetailJson can be
                    /// moved between them.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                    /// <summary>
                    /// Dropped from the output when null, like the 2021 and 2022 entries.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
                    /// <summary>
                    /// B/F Business or Profession Loss
                    /// </summary>
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                    /// <summary>
                    /// Adjusted B/F Loss in B/F Loss Adjustment Applied
                    /// </summary>
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                    /// <summary>
                    /// Current Year's Loss
                    /// </summary>
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    /// <summary>
                    /// Unlike the year entries above, the members from here down have no
                    /// NullValueHandling attribute, so under the serializer's default settings an
                    /// unset one is written as an explicit null key.
                    /// </summary>
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    /// <summary>
                    /// Holds the nested CurrentYearLossCFJson.LossSummaryDetailJson, which has the
                    /// same seven long fields as LosssummarydetailJSon but is a distinct type, so
                    /// objects of the two cannot be exchanged without copying field by field.
                    /// </summary>
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }

                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                    /// <summary>
                    /// Carry Forward Loss Details
                    /// </summary>
                    public class CurrentYearLossCFJson
                        {
                        /// <summary>
                        /// On reading, a missing LossSummaryDetail key leaves this null, so code
                        /// that walks into its fields must check it first.
                        /// </summary>
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
        /// <summary>
        /// Nested inside CurrentYearLossCFJson despite its indentation, which is why it can share a
        /// name with the class inside CurrentYearDistrUnitHolderJson; code outside must qualify it
        /// with the enclosing class.
        /// </summary>
        public class LossSummaryDetailJson
                        {
                            /// <summary>
                            /// Each long defaults to zero and, being a value type, is always
                            /// written; a zero in the output therefore cannot tell an absent figure
                            /// from a real zero.
                            /// </summary>
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public long LossFrmSpecBusCF { get; set; }
                            /// <summary>
                            /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate keys with
                            /// separate values; nothing here links them.
                            /// </summary>
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                }
                    }

                    /// <summary>
                    /// Carries only four of the seven loss fields of the other summaries, so a
                    /// distributed-unit-holder summary serializes with just the TotalHPPTILossCF,
                    /// TotalSTCGPTILossCF, TotalLTCGPTILossCF and OthSrcLossRaceHorseCF keys.
                    /// </summary>
                    public class CurrentYearDistrUnitHolderJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }

                        public class LossSummaryDetailJson
                        {
                            /// <summary>
                            /// Field names match those in the seven-field summaries, so the same
                            /// key names appear in both JSON objects and code that maps them by
                            /// name can treat the four shared fields alike.
                            /// </summary>
                            public long TotalHPPTILossCF { get; set; }

                            public long TotalSTCGPTILossCF { get; set; }

                            public long TotalLTCGPTILossCF { get; set; }

                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }
                    /// <summary>
                    /// Y-9 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev9thYearFromAYJson
                    {
                        /// <summary>
                        /// The ninth- through fifth-year entries all wrap
                        /// CarryFwdLossDetailSpcfBusJson, whose only amount is
                        /// LossFrmSpecifiedBusCF beside the filing date.
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Y-8 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev8thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Y-7 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev7thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Y-6 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev6thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Y-5 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev5thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// Y-4 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev4thYearFromAYJson
                    {
                        /// <summary>
                        /// From the fourth year back to the previous year the detail switches to
                        /// CarryFwdLossWithoutSpecBusOSJson, which carries seven amounts but no
                        /// LossFrmSpecBusCF or OthSrcLossRaceHorseCF field.
                        /// </summary>
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Y-3 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Y-2 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Y-1 Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Current year Asst Yr Loss c/f from Loss Return furnished U/s 139(3)
                    /// </summary>
                    public class LossCFCurrentAssmntYearJson
                    {
                        /// <summary>
                        /// The current-year wrappers use CarryFwdLossDetailJson, the widest detail
                        /// type, holding all nine amounts.
                        /// </summary>
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Identical in shape to LossCFCurrentAssmntYearJson; the year in the class
                    /// name only mirrors the property that holds it, and the JSON key comes from
                    /// that property.
                    /// </summary>
                    public class LossCFCurrentAssmntYear2021Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2022Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2023Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// Used by the four most recent earlier-year entries; its
                    /// ShouldSerializeDateOfFiling keeps an unset date out of the output.
                    /// </summary>
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                        /// property name, and calls it before writing DateOfFiling; renaming either
                        /// side disconnects them and the date would then be written even when
                        /// empty. It affects writing only: reading still fills DateOfFiling from
                        /// any key present.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            // Null and empty are treated alike, so DateOfFiling null or empty both
                            // give false and the key is omitted, while any other text, even a
                            // single space, gives true and is written.
                            if (string.IsNullOrEmpty(DateOfFiling))
                            {
                                return false;
                            }
                            else
                                return true;
                        }
                        /// <summary>
                        /// The amounts have no matching ShouldSerialize method, so they are written
                        /// even when zero.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                    }

                    /// <summary>
                    /// The narrowest detail type: besides the date it holds only
                    /// LossFrmSpecifiedBusCF, so each older-year entry serializes at most two keys.
                    /// </summary>
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Same rule as in CarryFwdLossWithoutSpecBusOSJson: a null or empty date
                        /// is left out of the output.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling))
                            {
                                return false;
                            }
                            else
                                return true;
                        }
                        public long LossFrmSpecifiedBusCF { get; set; }
                    }
                    /// <summary>
                    /// Unlike the two detail types above it has no ShouldSerializeDateOfFiling, so
                    /// the current-year entries always emit DateOfFiling, as null when unset under
                    /// default settings.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }

                        /// <summary>
                        /// Both LossFrmSpecBusCF and LossFrmSpecifiedBusCF appear here, whereas the
                        /// older-year detail types carry only the second.
                        /// </summary>
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }

                    /// <summary>
                    /// B/F Business or Profession Loss
                    /// </summary>
                    public class TotalOfBFLossesEarlierYrsJson
                    {
                        /// <summary>
                        /// Shares LosssummarydetailJSon with AdjTotBFLossInBFLAJson,
                        /// TotalLossCFSummaryJson and CurrentAYlossJson, so a field added to that
                        /// class appears under LossSummaryDetail in all four JSON objects.
                        /// </summary>
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    /// <summary>
                    /// Adjusted B/F Loss in B/F Loss Adjustment Applied
                    /// </summary>
                    public class AdjTotBFLossInBFLAJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    /// <summary>
                    /// Total Loss Carry Fwd Summary
                    /// </summary>
                    public class TotalLossCFSummaryJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    /// <summary>
                    /// The casing of this class name never reaches the JSON, since keys come from
                    /// property names; each wrapper exposes it under the key LossSummaryDetail.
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
                    /// <summary>
                    /// Current Year's Loss
                    /// </summary>
                    public class CurrentAYlossJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                }
                /// <summary>
                /// Schedule-UD Unabsorbed Depreciation
                /// </summary>
                public class ITRScheduleUDJson
                {
                    /// <summary>
                    /// CurrAssYr is plain text, like AssYr in each row; no format is parsed or
                    /// checked.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }
                    /// <summary>
                    /// A null list is left out of the JSON entirely, while an empty list is still
                    /// written as an empty array; on reading, a missing key leaves it null, so
                    /// iterate only after a null check.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }
                    public long TotBFUDepritAmt { get; set; }
                    /// <summary>
                    /// Totals pair with row fields by name, such as TotAdjustAccTax115BADAmt beside
                    /// each row's AdjustAccTax115BADAmt, but with rows of 100 and 250 it stays 0
                    /// until the caller assigns 350.
                    /// </summary>
                    public long TotAdjustAccTax115BADAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                    public long TotalBalCFNY { get; set; }
                    /// <summary>
                    /// One row per earlier assessment year; AssYr labels the row and nothing
                    /// prevents two rows from carrying the same year.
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
                }
                /// <summary>
                /// Schedule ICDS
                /// </summary>
                public class ScheduleICDSJson
                {
                    /// <summary>
                    /// Twelve independent long fields; TotalNetAmt and TotalNetAmtNegative are
                    /// stored side by side and neither is computed from the ten items above them.
                    /// </summary>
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
                /// Sch 10AA Deduction U/s 10AA
                /// </summary>
                public class Schedule10AAJson
                {
                    /// <summary>
                    /// Four levels deep before any amount appears: DeductSEZ, then DedUs10Detail,
                    /// then Undertaking, then the list of per-year rows; each level can be null
                    /// after reading JSON that lacks it.
                    /// </summary>
                    public DeductSEZJson DeductSEZ { get; set; }
                    public class DeductSEZJson
                    {
                        public DedUs10DetailJson DedUs10Detail { get; set; }
                        public class DedUs10DetailJson
                        {
                            public UndertakingJson Undertaking { get; set; }
                            public class UndertakingJson
                            {
                                /// <summary>
                                /// No attribute, so a null list is written as null rather than
                                /// omitted, unlike the list in ITRScheduleUDJson.
                                /// </summary>
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
                                public class DedFromUndertakingWithAyJson
                                {
                                    /// <summary>
                                    /// AssmtYrUnit is free text; rows are not keyed or
                                    /// de-duplicated by it.
                                    /// </summary>
                                    public string AssmtYrUnit { get; set; }
                                    public long DedUs10Sub { get; set; }
                                }
                            }
                            /// <summary>
                            /// Sits on DedUs10Detail beside Undertaking rather than inside it, so
                            /// in JSON it is a sibling of the Undertaking object; rows of 400 and
                            /// 600 do not fill it, and it serializes as 0 until set to 1000.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Schedule 80G Deduction U/s 80G
                /// </summary>
                public class Schedule80GJson
                {
                    /// <summary>
                    /// All four donation categories are dropped from the JSON when null, so a
                    /// return with only one category emits just that object plus the four totals
                    /// below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                    /// <summary>
                    /// These four totals are always written and are independent of the category
                    /// totals; keeping them consistent is up to the caller.
                    /// </summary>
                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }

                    /// <summary>
                    /// Inside each category the DoneeDetail list is also omitted when null, while
                    /// the category's four totals are always written.
                    /// </summary>
                    public class Don100PercentJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }
                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }
                    /// <summary>
                    /// Reuses the key names TotDon100Percent and TotElgDon100Percent from
                    /// Don100PercentJson for its overall and eligible totals, while its cash and
                    /// other-mode totals carry ApprReqd; code mapping fields by name must keep the
                    /// two classes apart.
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
                    public class Don50PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentApprReqdCash { get; set; }
                        public long TotDon50PercentApprReqdOtherMode { get; set; }
                        public long TotDon50PercentApprReqd { get; set; }
                        public long TotElgDon50PercentApprReqd { get; set; }
                    }
                    /// <summary>
                    /// Shared by all four categories, so a change here alters every donee entry in
                    /// Schedule 80G; DoneePAN and ArnNbr are plain strings with no format check.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }

                        public string ArnNbr { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        /// <summary>
                        /// Cash, other-mode, total and eligible amounts are four separate values:
                        /// DonationAmtCash 300 and DonationAmtOtherMode 700 leave DonationAmt at 0
                        /// until it is set to 1000 elsewhere.
                        /// </summary>
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                    }
                }
                /// <summary>
                /// Schedule 80GGA Donation For Scientific Research/ Rural Development
                /// </summary> 
                public class Schedule80GGAJson
                {
                    /// <summary>
                    /// The donation list has no NullValueHandling attribute, so under default
                    /// settings an unset list is written as null instead of being omitted.
                    /// </summary>
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }
                    public class DonationDtlsSciRsrchRuralDevJson
                    {
                        /// <summary>
                        /// RelevantClauseUndrDedClaimed is a string and is not checked against any
                        /// set of values here.
                        /// </summary>
                        public string RelevantClauseUndrDedClaimed { get; set; }
                        public string NameOfDonee { get; set; }
                        /// <summary>
                        /// Uses the same AddressDetail80GJson type as the 80G donee entries, so
                        /// both schedules share one address shape.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long EligibleDonationAmt { get; set; }
                    }
                }
                //Schedule 80RA Donation for research association
                public class Schedule80RAJson
                {
                    public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                    public long TotalDonationAmtCash80RA { get; set; }
                    public long TotalDonationAmtOtherMode80RA { get; set; }
                    public long TotalDonationsUs80RA { get; set; }
                    public long TotalEligibleDonationAmt80RA { get; set; }
                    public class DonationDtlsRsrchAssctnJson
                    {
                        public string NameOfDonee { get; set; }
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public string DoneePAN { get; set; }
                        /// <summary>
                        /// These four amounts are strings, not longs as in the 80GGA rows, so they
                        /// serialize as quoted JSON strings and any summing needs parsing first;
                        /// the list-level totals above remain longs.
                        /// </summary>
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                }
                /// <summary>
                /// Schedule 80IA Deduction U/s 80IA
                /// </summary>
                public class Schedule80_IAJson
                {
                    /// <summary>
                    /// Stored as text with no check that it agrees with which of the two deduction
                    /// members are set.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// Only the (4)(i) and (4)(iv) shapes are properties of this class; both are
                    /// written as null when unset under default settings.
                    /// </summary>
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i{ get; set; }
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                    /// <summary>
                    /// Not summed from the row lists; it stays 0 until assigned.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }
                    public class DeductUs80_IA_4_iJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Each row uses the shared Sch80DeductAmtDtlsJson type; with no attribute
                        /// here a null list is written as null, unlike the 80-IB lists, which are
                        /// dropped.
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Same two members as DeductUs80_IA_4_iJson, but a separate type, so an
                    /// instance cannot be assigned to DeductUs80_IA_4_i.
                    /// </summary>
                    public class DeductUs80_IA_4_iiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductUs80_IA_4_iiiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductUs80_IA_4_ivJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductUs80_IA_4_vJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
                /// <summary>
                ///  Schedule 80IB Deduction U/s 80IB
                /// </summary>
                public partial class Schedule80_IBJson
                {
                    public string Sch80SectionCode { get; set; }
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                    /// <summary>
                    /// Only this deduction member is dropped when null; the other 80-IB deduction
                    /// members are written as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                    /// <summary>
                    /// Has no attribute, so unlike DeductFruitVegUs80_IB_11A_Und beside it, this
                    /// member appears as a null key when unset.
                    /// </summary>
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                    public long TotSchedule80_IB { get; set; }

                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Every 80-IB row list is dropped from the output when null, so a
                        /// deduction object with a code and no rows serializes as just
                        /// Sch80LocOrDescCode.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Same two members and the same list omission rule as the other 80-IB
                    /// deduction classes.
                    /// </summary>
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
            }
        }
    }
}
