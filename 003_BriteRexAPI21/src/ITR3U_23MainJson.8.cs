/*
 * Declares the classes, nested in ITR3U_23MainJson.ITRJSon, that Newtonsoft.Json maps to and from
 * JSON for the schedules named BFLA, CFL, UD, ICDS, 10AA, 80G and 80D, and for PartB_ATI. They
 * hold no calculation: amounts are long values, and totals are stored fields that nothing here
 * derives from their rows, so whoever fills them must keep them consistent. The output shape is
 * trimmed in two ways. Properties marked NullValueHandling.Ignore are left out when null, and
 * ShouldSerialize<Name> methods, which the serializer finds by name, drop a value when it is zero
 * or empty. Several wrappers share one payload class, so a change to IncBFLAJSon,
 * CarryFwdLossDetailJson, LosssummarydetailJSon or TaxPaymentsJson reaches every place that uses
 * it.
 */
using System.Collections.Generic;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleBFLAJSon
            {
                /// <summary>
                /// Each of the nine wrapper classes that follow holds only an IncBFLA payload. Its
                /// job is to nest the figures one level deeper, under an "IncBFLA" key, inside
                /// whatever property holds the wrapper.
                /// </summary>
                public class STCG30PerBGLAJson
                {
                    /// <summary>
                    /// This has no NullValueHandling.Ignore attribute, so a null IncBFLA is written
                    /// as a JSON null rather than omitted, unless serializer-wide settings say
                    /// otherwise.
                    /// </summary>
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                public class STCGAppRateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class STCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                /// <summary>
                /// Same shape as the short-term wrappers above, and it reuses IncBFLAJSon. Adding a
                /// field to that payload adds it to every category at once.
                /// </summary>
                public class LTCG10PerBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class LTCG20PerBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class LTCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class OthSrcExclRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class OthSrcRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class IncOSDTAABFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                /// <summary>
                /// Holds three grand totals exactly as assigned. No code in this class adds up the
                /// IncBFLA rows. There are no ShouldSerialize methods, so zeros are written as 0.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                    public long TotUnabsorbedDeprSetoff { get; set; }
                    public long TotAllUs35cl4Setoff { get; set; }
                }
                /// <summary>
                /// Shared payload of every BFLA category wrapper. Only
                /// BFlossPrevYrUndSameHeadSetoff has a zero check; the other four longs are written
                /// whatever their value.
                /// </summary>
                public class IncBFLAJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this by naming convention while writing, so renaming the
                    /// property without renaming this method would silently bring zeros back into
                    /// the JSON. For example, with a value of 0 the key is left out; with 1200,
                    /// "BFlossPrevYrUndSameHeadSetoff": 1200 is written.
                    /// </summary>
                    public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        // Only exact zero suppresses the key, so a negative amount such as -300 is
                        // still written. On reading, a missing key leaves the default 0, so after
                        // a round trip a zero and an absent key cannot be told apart.
                        if (this.BFlossPrevYrUndSameHeadSetoff != 0) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// This field has no ShouldSerialize method, so a zero here still appears as 0,
                    /// unlike the field above.
                    /// </summary>
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }


            }
            /// <summary>
            /// Each LossCF... property is an optional slot for one year's carried-forward figures.
            /// Every slot is marked to be omitted when null, so only the years that are filled in
            /// appear in the output.
            /// </summary>
            public class ScheduleCFLJSon
            {
                /// <summary>
                /// With NullValueHandling.Ignore, leaving this null removes the whole
                /// "LossCFFromPrev9thYearFromAY" key from the output instead of writing null. On
                /// reading, a missing key leaves it null, so code that reads it must check for null
                /// first.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                /// <summary>
                /// This wrapper, like the other LossCF... classes, only nests a CarryFwdLossDetail
                /// under the slot's key. All of them share CarryFwdLossDetailJson, so their zero
                /// checks are identical.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                public class LossCFFromPrev8thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
                public class LossCFFromPrev7thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
                public class LossCFFromPrev6thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }
                public class LossCFFromPrev5thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
                public class LossCFFromPrev4thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                public class LossCFFromPrev3rdYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                public class LossCFFromPrev2ndYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }

                /// <summary>
                /// Same optional-slot pattern as the numbered earlier years. An unset slot simply
                /// vanishes from the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                public class LossCFFromPrevYrToAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                public class LossCFCurrentAssmntYearJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }

                /// <summary>
                /// The year-suffixed current-year slots are separate properties with separate keys.
                /// Filling one does not fill or clear the others, so the caller chooses which slot
                /// to populate.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                public class LossCFCurrentAssmntYear2021Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                public class LossCFCurrentAssmntYear2022Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
                public class LossCFCurrentAssmntYear2023Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }


                /// <summary>
                /// The summary properties from here down have no Ignore attribute, so a null value
                /// is written as a JSON null rather than omitted, unless serializer settings change
                /// that.
                /// </summary>
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                public class TotalOfBFLossesEarlierYrsJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }


                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                public class AdjTotBFLossInBFLAJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }


                public CurrentAYlossJson CurrentAYloss { get; set; }
                public class CurrentAYlossJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }


                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                public class TotalLossCFSummaryJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                /// <summary>
                /// Carried-forward detail for one year slot. Every long here has its own zero
                /// check, so a year with only one loss type produces a small object, for example
                /// {"DateOfFiling": ..., "BrtFwdBusLoss": 5000}.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    /// <summary>
                    /// Kept as plain text: nothing here parses or checks a date format. It has no
                    /// null-ignore attribute and no ShouldSerialize check, so it is written even
                    /// when null or empty.
                    /// </summary>
                    public string DateOfFiling { get; set; }
                    public long TotalHPPTILossCF { get; set; }
                    /// <summary>
                    /// Suppresses the key only when the value is exactly 0. A value of 750 is
                    /// written as "TotalHPPTILossCF": 750, and -750 is written too.
                    /// </summary>
                    public bool ShouldSerializeTotalHPPTILossCF()
                    {
                        if (this.TotalHPPTILossCF != 0) { return true; } else { return false; }
                    }
                    public long BrtFwdBusLoss { get; set; }
                    public bool ShouldSerializeBrtFwdBusLoss()
                    {
                        if (this.BrtFwdBusLoss != 0) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// AdjustAccTax115BACAmt follows the same rule as its neighbours: it is written
                    /// only when it is non-zero.
                    /// </summary>
                    public long AdjustAccTax115BACAmt { get; set; }
                    public bool ShouldSerializeAdjustAccTax115BACAmt()
                    {
                        if (this.AdjustAccTax115BACAmt != 0) { return true; } else { return false; }
                    }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    public bool ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        if (this.BusLossOthThanSpecLossCF != 0) { return true; } else { return false; }
                    }
                    public long LossFrmSpecBusCF { get; set; }
                    public bool ShouldSerializeLossFrmSpecBusCF()
                    {
                        if (this.LossFrmSpecBusCF != 0) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are distinct properties with
                    /// distinct JSON keys, each with its own check. Setting one does not affect the
                    /// other.
                    /// </summary>
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public bool ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        if (this.LossFrmSpecifiedBusCF != 0) { return true; } else { return false; }
                    }
                    public long TotalSTCGPTILossCF { get; set; }
                    public bool ShouldSerializeTotalSTCGPTILossCF()
                    {
                        if (this.TotalSTCGPTILossCF != 0) { return true; } else { return false; }
                    }
                    public long TotalLTCGPTILossCF { get; set; }
                    public bool ShouldSerializeTotalLTCGPTILossCF()
                    {
                        if (this.TotalLTCGPTILossCF != 0) { return true; } else { return false; }
                    }
                    public long OthSrcLossRaceHorseCF { get; set; }
                    public bool ShouldSerializeOthSrcLossRaceHorseCF()
                    {
                        if (this.OthSrcLossRaceHorseCF != 0) { return true; } else { return false; }
                    }

                }


                /// <summary>
                /// Holds the same seven loss columns as CarryFwdLossDetailJson, without
                /// DateOfFiling and the two other fields. It has no ShouldSerialize methods, so
                /// summary objects carry all seven keys even when they are zero, unless serializer
                /// settings drop default values.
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


            }
            /// <summary>
            /// The header totals sit beside the per-year ScheduleUD rows. No member here adds up
            /// the rows, so the totals must be set by whoever builds the object.
            /// </summary>
            public class ITR3ScheduleUDJSon
            {
                public string CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }
                /// <summary>
                /// A null list is left out of the JSON, while an empty list is still written as [].
                /// Use null when no rows should appear at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJson> ScheduleUD { get; set; }
                /// <summary>
                /// Stored totals of the row columns. For example, rows with AmtBFUD 400 and 600
                /// need TotBFUDepritAmt set to 1000 by the caller, because nothing in this class
                /// computes it.
                /// </summary>
                public long TotBFUDepritAmt { get; set; }
                public long TotAdjustAccTax115BACAmt { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                public long TotalBalCFNY { get; set; }


                /// <summary>
                /// One row per assessment year. AssYr is free text, and nothing here checks it or
                /// keeps it unique across rows, so duplicate years would serialize as given.
                /// </summary>
                public class ScheduleUDJson
                {
                    public string AssYr { get; set; }
                    public long AmtBFUD { get; set; }
                    public long AdjustAccTax115BACAmt { get; set; }
                    public long AmtDeprSOCY { get; set; }
                    public long BalCFNY { get; set; }
                    public long AmtBFUAllow { get; set; }
                    public long AmtAllowSOCY { get; set; }
                    public long AllowBalCFNY { get; set; }
                }
            }

            /// <summary>
            /// Flat set of amounts with no nesting and no zero checks. TotalNetAmt and
            /// TotalNetAmtNegative are independent fields, and no code here derives one from the
            /// other or from the rows above them.
            /// </summary>
            public class ScheduleICDSJSon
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
            /// Rows end up at the JSON path
            /// DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy[i]. No level carries a
            /// null-ignore attribute, so a null at any level is written as null.
            /// </summary>
            public class Schedule10AAJSon
            {
                public DeductSEZJson DeductSEZ { get; set; }
                public class DeductSEZJson
                {
                    public DedUs10DetailJson DedUs10Detail { get; set; }

                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }
                        /// <summary>
                        /// Stored next to Undertaking and not computed from the DedUs10Sub values
                        /// of its rows.
                        /// </summary>
                        public long TotalDedUs10Sub { get; set; }
                        public class UndertakingJson
                        {
                            /// <summary>
                            /// This list has no Ignore attribute. A null list is written as null,
                            /// and an empty one is written as [].
                            /// </summary>
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
                            public class DedFromUndertakingWithAyJson
                            {
                                /// <summary>
                                /// AssmtYrUnit and UndertakingDesc are plain strings with no format
                                /// checks in this class.
                                /// </summary>
                                public string AssmtYrUnit { get; set; }
                                public string UndertakingDesc { get; set; }
                                public long DedUs10Sub { get; set; }
                            }
                        }
                    }
                }
            }

            /// <summary>
            /// Mostly flat long fields that are written even when zero. Only ScheduleIT1 and
            /// ScheduleIT2 are omitted when null. HeadOfInc has no such attribute, so a null value
            /// is written as null.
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
                /// Leaving ScheduleIT1 or ScheduleIT2 null drops that key entirely. When one is
                /// present, its inner TaxPayments list is written even if it is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                public long ReleifUS89 { get; set; }
                public class ScheduleIT1Json
                {
                    /// <summary>
                    /// Total is stored here, not summed from the Amt values of the payments, so it
                    /// must be kept in step with the list by the caller.
                    /// </summary>
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// This is the same row type used by ScheduleIT2, so both payment lists
                        /// share one JSON shape.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }

                /// <summary>
                /// One payment row. It has no null or zero checks, so every key is written for
                /// every row.
                /// </summary>
                public class TaxPaymentsJson
                {
                    /// <summary>
                    /// The lower-case name becomes the JSON key "slno" as written, because there is
                    /// no JsonProperty rename on it.
                    /// </summary>
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is kept as a plain string, and nothing here parses or checks it.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                /// <summary>
                /// Total is a stored field like the five head amounts. No code here adds Salaries
                /// through IncomeFromOS into it.
                /// </summary>
                public class HeadOfIncJson
                {
                    public long Salaries { get; set; }
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    public long Total { get; set; }
                }

            }
            /// <summary>
            /// There are four optional donation groups, each omitted when null. Each group has its
            /// own totals. The class-level totals at the end are stored independently and are not
            /// summed from the groups.
            /// </summary>
            public class Schedule80GJSon
            {


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                public class Don100PercentJson
                {
                    /// <summary>
                    /// The donee list is omitted when null, so a group can be written with its
                    /// totals but no donee rows.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50PercentNoApprReqdJson
                {
                    /// <summary>
                    /// The donee list follows the same rule as in Don100PercentJson. It reuses
                    /// DoneeWithPanJson, so a donee object has the same shape in every group.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                public class Don50PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// Two checks combine here. The attribute drops a null value, and
                    /// ShouldSerializeArnNbr also drops an empty string, so the key appears only
                    /// for non-empty text.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// For example, with ArnNbr = "" the method returns false and the key is left
                    /// out. Without this method, "ArnNbr": "" would be written, because the
                    /// attribute alone only catches null.
                    /// </summary>
                    public bool ShouldSerializeArnNbr()
                    {
                        if (this.ArnNbr != null && this.ArnNbr != "") { return true; } else { return false; }
                    }
                    /// <summary>
                    /// AddressDetail has no Ignore attribute, so a null address is written as null.
                    /// The four donation amounts after it are written even when zero.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
                /// <summary>
                /// Grand totals across the groups, stored as assigned. They stay at their default 0
                /// unless the caller sets them, and they are written even when zero.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }

            }

            public partial class Schedule80DJson
            {
                /// <summary>
                /// There is no null-ignore attribute on this property, so a null section is written
                /// as null.
                /// </summary>
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public partial class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// SeniorCitizenFlag is a free-form string, and nothing here checks its value.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// This property has no ShouldSerialize method in this part of the partial
                    /// class, so a zero is written as 0.
                    /// </summary>
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// The premium key is omitted when the value is 0 and written otherwise, for
                    /// example "HealthInsPremSlfFam": 25000. On reading, a missing key leaves the
                    /// default 0.
                    /// </summary>
                    public bool ShouldSerializeHealthInsPremSlfFam()
                    {
                        if (this.HealthInsPremSlfFam != 0) { return true; } else { return false; }
                    }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public bool ShouldSerializePrevHlthChckUpSlfFam()
                    {
                        if (this.PrevHlthChckUpSlfFam != 0) { return true; } else { return false; }
                    }
                    /// <summary>
                    /// SelfAndFamilySeniorCitizen has no ShouldSerialize method here, so it is
                    /// written even when zero. Its companion premium field below is dropped at
                    /// zero.
                    /// </summary>
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Works like the other zero checks. Renaming HlthInsPremSlfFamSrCtzn without
                    /// renaming this method would stop the check from applying.
                    /// </summary>
                    public bool ShouldSerializeHlthInsPremSlfFamSrCtzn()
                    {
                        if (this.HlthInsPremSlfFamSrCtzn != 0) { return true; } else { return false; }
                    }
                }
            }
        }
    }
}
