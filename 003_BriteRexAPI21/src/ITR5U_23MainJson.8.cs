/*
 * Defines the Newtonsoft.Json data shapes for several schedules nested in ITR5Json: loss set-off
 * and carry-forward tables, a year-wise list with totals, a flat block of amounts, and donation
 * schedules with donee lists. The classes hold no logic of their own; a serializer walks them by
 * reflection, so under the default contract resolver each property name becomes its JSON key and
 * nested properties become nested JSON objects. Output is trimmed in two ways: properties marked
 * with NullValueHandling.Ignore drop out when null, and ShouldSerializeDateOfFiling methods drop a
 * date that is null or empty. Several wrapper classes share one detail type, so editing that type
 * changes every block that holds it.
 */
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
{
        public partial class ITRJson
        {

            public partial class ITR5Json
            {
                public partial class ScheduleBFLAJson
                {
                    /// <summary>
                    /// Holds a single IncBFLA block of the five-field IncBFLAJSon shape; renaming
                    /// the property renames the JSON key, since no explicit name is given.
                    /// </summary>
                    public class LTCGDTAARateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// Uses the four-field IncBFLAWithPreJSon shape, which has no
                    /// BFlossPrevYrUndSameHeadSetoff, so that key is never written for this block.
                    /// </summary>
                    public class OthSrcExclRaceHorseBFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// Same five-field shape as LTCGDTAARateBFLAJson; the two differ only by where
                    /// they sit in the parent object.
                    /// </summary>
                    public class OthSrcRaceHorseBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// Shares the four-field shape with OthSrcExclRaceHorseBFLAJson, so the
                    /// same-head set-off key is absent here too.
                    /// </summary>
                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }

                    }

                    /// <summary>
                    /// Three flat totals; as value-type longs they can't be null, so each is always
                    /// written, as 0 when never set.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }

                    /// <summary>
                    /// Shared detail for the five-field blocks above; a change here alters the JSON
                    /// of every block typed IncBFLAJSon.
                    /// </summary>
                    public class IncBFLAJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }

                    /// <summary>
                    /// Same as IncBFLAJSon minus BFlossPrevYrUndSameHeadSetoff; the JSON keys that
                    /// remain match it name for name.
                    /// </summary>
                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }











                /// <summary>
                /// Each year slot below is a separate wrapper class, though the earlier years share
                /// one detail type and the later years another, so the year a block belongs to is
                /// known only from its property name.
                /// </summary>
                public class ScheduleCFLJson
                {
                    /// <summary>
                    /// A null slot is left out of the JSON entirely rather than written as null, so
                    /// a year with nothing to report needs only to stay unset.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }

                    /// <summary>
                    /// From this slot back to the 4th year the detail type is
                    /// CarryFwdLossWithoutSpecBusOSJson; the 5th to 9th years use the one-amount
                    /// CarryFwdLossDetailSpcfBusJson.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }

                    /// <summary>
                    /// This slot and the three year-suffixed slots below all use
                    /// CarryFwdLossDetailJson, the widest detail type.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }


                    /// <summary>
                    /// Like the other slots this is omitted when null, so setting only the slots a
                    /// return needs keeps the rest out of the output.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }

                    /// <summary>
                    /// These four summary properties have no Ignore attribute, so by default a null
                    /// value here is written as a JSON null instead of being dropped.
                    /// </summary>
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }

                    /// <summary>
                    /// The two current-year properties each declare their own nested
                    /// LossSummaryDetailJson; the types share a simple name but are distinct, and
                    /// this one has only four amounts.
                    /// </summary>
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }

                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                    /// <summary>
                    /// Wraps a seven-amount summary, one field apart from nothing: its field set
                    /// matches LosssummarydetailJSon, yet it is a separate type, so changes to one
                    /// do not reach the other.
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public long LossFrmSpecBusCF { get; set; }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    public class CurrentYearDistrUnitHolderJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        /// <summary>
                        /// Distinct from the LossSummaryDetailJson nested in CurrentYearLossCFJson;
                        /// it lacks the business-loss keys, so those are never written for this
                        /// block.
                        /// </summary>
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    /// <summary>
                    /// The five oldest year slots carry only a filing date and a specified-business
                    /// amount, through CarryFwdLossDetailSpcfBusJson.
                    /// </summary>
                    public class LossCFFromPrev9thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev8thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev7thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev6thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev5thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// The 4th back to the previous year share CarryFwdLossWithoutSpecBusOSJson,
                    /// which omits LossFrmSpecBusCF and OthSrcLossRaceHorseCF.
                    /// </summary>
                    public class LossCFFromPrev4thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// The current-year slots use CarryFwdLossDetailJson, whose DateOfFiling has no
                    /// ShouldSerialize method, so the date key is always present.
                    /// </summary>
                    public class LossCFCurrentAssmntYearJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }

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
                    /// Seven amounts plus an optional filing date; the amounts are longs and always
                    /// written, while the date follows the rule below.
                    /// </summary>
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Newtonsoft calls a public bool method named ShouldSerialize plus a
                        /// property name before writing that property; returning false here drops
                        /// DateOfFiling when it is null or "", so an unset date produces no key at
                        /// all instead of a null or empty value.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            return !string.IsNullOrEmpty(DateOfFiling);
                        }
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                    }

                    /// <summary>
                    /// Smallest detail type: one amount and a date that is dropped when null or
                    /// empty by the method below.
                    /// </summary>
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Same conditional rule as in CarryFwdLossWithoutSpecBusOSJson; it only
                        /// affects writing, and reading JSON without the key simply leaves
                        /// DateOfFiling null.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            return !string.IsNullOrEmpty(DateOfFiling);
                        }
                        public long LossFrmSpecifiedBusCF { get; set; }
                    }

                    /// <summary>
                    /// Widest carry-forward detail, with nine amounts; used by all four
                    /// current-year slots in ScheduleCFLJson.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                    {
                        /// <summary>
                        /// With no ShouldSerialize method or Ignore attribute, an unset date is
                        /// written as null under default settings, unlike the two detail types
                        /// above.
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

                    /// <summary>
                    /// These three wrappers and CurrentAYlossJson all hold LosssummarydetailJSon,
                    /// so they serialize to the same inner shape under different parent keys.
                    /// </summary>
                    public class TotalOfBFLossesEarlierYrsJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    public class AdjTotBFLossInBFLAJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    public class TotalLossCFSummaryJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }

                    /// <summary>
                    /// Shared seven-amount summary; adding or renaming a field here changes the
                    /// JSON of all four wrappers that use it.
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
                    public class CurrentAYlossJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                }





                /// <summary>
                /// Year-wise table with running totals; the totals are plain fields, so they are
                /// neither computed from the ScheduleUD rows nor checked against them when written.
                /// </summary>
                public class ITRScheduleUDJson
                {
                    /// <summary>
                    /// Kept as a string, so it is written verbatim as a JSON string with no date or
                    /// number parsing.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }
                    /// <summary>
                    /// Omitted when null, but an empty list is not null and still serializes as [],
                    /// so a caller wanting the key gone must leave the list null.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ScheduleUDJson> ScheduleUD { get; set; }
                    public long TotBFUDepritAmt { get; set; }
                    public long TotAdjustAccTax115BADAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                    public long TotalBalCFNY { get; set; }




                    /// <summary>
                    /// One row per year; AssYr is a string and the six amounts are longs that
                    /// default to 0.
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
                /// A flat block of twelve amounts with no nesting or optional members, so every key
                /// is always written.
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
                /// Four levels of nesting down to a list of year and amount pairs; each level is a
                /// plain object with no Ignore attribute, so a null at any level is written as null
                /// by default.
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
                            public long TotalDedUs10Sub { get; set; }
                            public class UndertakingJson
                            {
                                /// <summary>
                                /// The rows and TotalDedUs10Sub are independent fields; nothing
                                /// here keeps the total equal to the sum of DedUs10Sub.
                                /// </summary>
                                public System.Collections.Generic.List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                                public class DedFromUndertakingWithAyJson
                                {
                                    public string AssmtYrUnit { get; set; }
                                    public long DedUs10Sub { get; set; }
                                }
                            }
                        }
                    }
                }
                /// <summary>
                /// Four optional donation categories, each dropped when null, plus four totals that
                /// are always written.
                /// </summary>
                public class Schedule80GJson
                {
                    /// <summary>
                    /// A category left null produces no key, so a return with donations in only one
                    /// category emits just that block.
                    /// </summary>
                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }

                    [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }

                    public long TotalDonationsUs80GCash { get; set; }
                    public long TotalDonationsUs80GOtherMode { get; set; }
                    public long TotalDonationsUs80G { get; set; }
                    public long TotalEligibleDonationsUs80G { get; set; }

                    public class Don100PercentJson
                    {
                        /// <summary>
                        /// Dropped when null; an empty list is still written as [], the same as the
                        /// ScheduleUD rule.
                        /// </summary>
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentCash { get; set; }
                        public long TotDon100PercentOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }

                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentNoApprReqdCash { get; set; }
                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                        public long TotDon50PercentNoApprReqd { get; set; }
                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }

                    /// <summary>
                    /// Its last two properties reuse the key names TotDon100Percent and
                    /// TotElgDon100Percent from Don100PercentJson, so in JSON the two blocks are
                    /// told apart only by their parent key.
                    /// </summary>
                    public class Don100PercentApprReqdJson
                    {
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon100PercentApprReqdCash { get; set; }
                        public long TotDon100PercentApprReqdOtherMode { get; set; }
                        public long TotDon100Percent { get; set; }
                        public long TotElgDon100Percent { get; set; }
                    }

                    public class Don50PercentApprReqdJson
                    {
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail { get; set; }
                        public long TotDon50PercentApprReqdCash { get; set; }
                        public long TotDon50PercentApprReqdOtherMode { get; set; }
                        public long TotDon50PercentApprReqd { get; set; }
                        public long TotElgDon50PercentApprReqd { get; set; }
                    }

                    /// <summary>
                    /// Shared by all four 80G categories, so a change to a donee field affects each
                    /// of them.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }

                        /// <summary>
                        /// Optional reference number: omitted when null, while DoneeName and
                        /// DoneePAN have no attribute and are written even when null under default
                        /// settings.
                        /// </summary>
                        [JsonPropertyAttribute(NullValueHandling = NullValueHandling.Ignore)]
                        public string ArnNbr { get; set; }
                        /// <summary>
                        /// AddressDetail80GJson is the same address type used by the 80GGA and 80RA
                        /// donee rows.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }
                        public long DonationAmtCash { get; set; }
                        public long DonationAmtOtherMode { get; set; }
                        public long DonationAmt { get; set; }
                        public long DonationElgAmt { get; set; }
                    }
                }
                /// <summary>
                /// Unlike the 80G categories, this list has no Ignore attribute, so a null list is
                /// written as a JSON null rather than dropped by default.
                /// </summary>
                public class Schedule80GGAJson
                {
                    public System.Collections.Generic.List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                    public long TotalDonationAmtCash80GGA { get; set; }
                    public long TotalDonationAmtOtherMode80GGA { get; set; }
                    public long TotalDonationsUs80GGA { get; set; }
                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    public class DonationDtlsSciRsrchRuralDevJson
                    {
                        /// <summary>
                        /// Kept as a string and written as given, with no checking against a fixed
                        /// set of values.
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
                }
                /// <summary>
                /// Same layout as Schedule80GGAJson apart from the clause field, and again a null
                /// list is written as null by default.
                /// </summary>
                public class Schedule80RAJson
                {
                    public System.Collections.Generic.List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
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
                        /// These four amounts are strings, unlike the long amounts elsewhere in
                        /// this document, so they are written as JSON strings and must be formatted
                        /// by the caller before serialization.
                        /// </summary>
                        public string DonationAmtCash { get; set; }
                        public string DonationAmtOtherMode { get; set; }
                        public string DonationAmt { get; set; }
                        public string EligibleDonationAmt { get; set; }
                    }
                }

                public partial class Schedule80_IAJson
                {
                    /// <summary>
                    /// A string code written as given; no rule here ties it to the deduction block
                    /// below.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// The fully qualified name points to a type nested in this same
                    /// Schedule80_IAJson class under ITR5Json; the property has no Ignore
                    /// attribute, so a null value is written as null by default.
                    /// </summary>
                    public ITR5Json.Schedule80_IAJson.DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }
                }
            }
        }
    }
}
