/*
 * Defines the data classes that Newtonsoft.Json reads and writes for the carried-forward loss
 * (ScheduleCFL), unabsorbed depreciation (ScheduleUD), ICDS and 10AA parts of an ITR JSON
 * document. None of these types computes anything. Totals, net effects and balances are plain long
 * properties that hold whatever the calling code assigns. Object-valued properties mostly carry
 * NullValueHandling.Ignore, so a branch left null is dropped from the output rather than written
 * as null. Long properties are always written and default to 0. Each DateOfFiling is written only
 * when it is non-empty, through Newtonsoft's ShouldSerialize method convention.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
  public partial class  ITR6U_25MainJson
    {
        public partial class ITRJSon
        {

            public partial class ScheduleCFLJson
            {
                /// <summary>
                /// The year slots wrap three different detail shapes. The 5th and 4th earlier years
                /// use CarryFwdLossDetailSpcfBusJson, which holds only a date and
                /// LossFrmSpecifiedBusCF. The 3rd earlier year through LossCFCurrentAssmntYear2021
                /// use CarryFwdLossWithoutSpecBusOSJson. The 2022 to 2025 slots use
                /// CarryFwdLossDetailJson. Moving a figure from one slot to another can therefore
                /// mean moving it into a type that has no property for it. Leaving a slot null
                /// omits its key.
                /// </summary>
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

                /// <summary>
                /// LossCFCurrentAssmntYear and LossCFCurrentAssmntYear2021 are separate keys with
                /// the same detail shape. Setting both writes both, and nothing here keeps them in
                /// step.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2024Json LossCFCurrentAssmntYear2024 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2025Json LossCFCurrentAssmntYear2025 { get; set; }

                /// <summary>
                /// TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, CurrentAYloss and
                /// TotalLossCFSummary all wrap LosssummarydetailJSon. Nothing in these classes sums
                /// the year slots into them, so any agreement between these rows and the year rows
                /// is left to the code that fills them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }

                /// <summary>
                /// Unlike the summary rows around it, this one uses its own nested four-field type
                /// rather than LosssummarydetailJSon. It has no business-loss fields at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }

                /// <summary>
                /// Uses the same eight-field LosssummarydetailJSon as the other summary rows, not
                /// the four-field unit-holder shape above it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                public class CurrentYearLossCFJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class CurrentYearDistrUnitHolderJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                    /// <summary>
                    /// Its four amounts are non-nullable longs, so an unset one is written as 0
                    /// rather than left out.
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
                /// The 9th through 6th earlier-year wrappers use the same
                /// date-plus-specified-business shape as the 5th and 4th year slots.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev8thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev7thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev6thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev5thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev4thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// From the 3rd earlier year onward the detail switches to
                /// CarryFwdLossWithoutSpecBusOSJson. That type carries house property, business and
                /// capital gains amounts besides the specified-business loss.
                /// </summary>
                public class LossCFFromPrev3rdYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev2ndYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrevYrToAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYearJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// The 2021 slot still uses the shape without LossFrmSpecBusCF and
                /// OthSrcLossRaceHorseCF. The 2022 slot that follows is the first to use
                /// CarryFwdLossDetailJson.
                /// </summary>
                public class LossCFCurrentAssmntYear2021Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2022Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2023Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2024Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2025Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// Has LossFrmSpecifiedBusCF but neither LossFrmSpecBusCF nor
                /// OthSrcLossRaceHorseCF, so those two keys are never written for rows of this
                /// type.
                /// </summary>
                public class CarryFwdLossWithoutSpecBusOSJson
                {
                    public string DateOfFiling { get; set; }

                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize followed by a
                    /// property name before writing that property. Returning false for null or ""
                    /// drops the DateOfFiling key, so an undated row is written with its amounts
                    /// only. A single space is not empty, so it would still be written. This method
                    /// does not affect reading.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling)) { return false; } else { return true; }
                    }

                    /// <summary>
                    /// Every amount is a non-nullable long. An unset amount is written as 0, a key
                    /// missing on reading leaves 0, and a JSON null for one of these fails during
                    /// deserialization instead of being skipped.
                    /// </summary>
                    public long TotalHPPTILossCF { get; set; }
                    public long BroughtFrwrdBusLoss { get; set; }
                    public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long LossFrmLifeInsBusUs115B { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                }

                /// <summary>
                /// The smallest detail shape: an optional date and one amount. Any other loss
                /// figure for these earlier years has no property to go into.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public string DateOfFiling { get; set; }

                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling)) { return false; } else { return true; }
                    }

                    public long LossFrmSpecifiedBusCF { get; set; }

                }

                /// <summary>
                /// Has every field of CarryFwdLossWithoutSpecBusOSJson plus LossFrmSpecBusCF and
                /// OthSrcLossRaceHorseCF. It is still a separate type, so one can't be assigned
                /// where the other is expected.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    public string DateOfFiling { get; set; }

                    /// <summary>
                    /// Same rule as in the other detail types: null or "" leaves DateOfFiling out
                    /// of the written JSON.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling)) { return false; } else { return true; }
                    }

                    public long TotalHPPTILossCF { get; set; }

                    public long BroughtFrwrdBusLoss { get; set; }

                    public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }

                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are two distinct keys. No
                    /// PropertyName is given, so under Newtonsoft's default naming each key is the
                    /// C# property name, and renaming either one changes the JSON key.
                    /// </summary>
                    public long LossFrmSpecBusCF { get; set; }

                    public long LossFrmSpecifiedBusCF { get; set; }

                    public long LossFrmLifeInsBusUs115B { get; set; }

                    public long TotalSTCGPTILossCF { get; set; }

                    public long TotalLTCGPTILossCF { get; set; }

                    public long OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// This wrapper, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson and
                /// CurrentAYlossJson each hold a single LossSummaryDetail of the same type. Only
                /// the property in ScheduleCFLJson that references a wrapper decides which key it
                /// appears under.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon  LossSummaryDetail { get; set; }
                }

                public class AdjTotBFLossInBFLAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon  LossSummaryDetail { get; set; }
                }

                public class TotalLossCFSummaryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                /// <summary>
                /// Unlike the per-year detail types, it has no DateOfFiling, BroughtFrwrdBusLoss or
                /// AmtAdjAccOptTaxUs115BAA_115BA. It keeps BroughtFrwdBusLossSetOffDrYr and both
                /// specified-business fields.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public long TotalHPPTILossCF { get; set; }
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public long LossFrmSpecBusCF { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long LossFrmLifeInsBusUs115B { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                    public long OthSrcLossRaceHorseCF { get; set; }
                }

                public class CurrentAYlossJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }

            /// <summary>
            /// These ITRJSon-level types have the same shapes as ones nested in ScheduleCFLJson but
            /// are distinct C# types. For example, Losssummarydetail1JSon has the same four fields
            /// as CurrentYearDistrUnitHolderJson.LossSummaryDetailJson, yet a value of one can't be
            /// assigned to a property of the other.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Its four amounts are always written, with 0 when unset.
            /// </summary>
            public class Losssummarydetail1JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Losssummarydetail2JSon, used here, has the same eight fields as
            /// LosssummarydetailJSon.
            /// </summary>
            public class BalanceAvlTotalOfEarlierYrJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail2JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail2JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Differs from the nested AdjTotBFLossInBFLAJson only in letter case and nesting. C#
            /// treats them as unrelated types, and ScheduleCFLJson.AdjTotBFLossInBFLA uses the
            /// nested one.
            /// </summary>
            public class AdjTotBFLossInBFLAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail3JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Likewise separate from the nested CurrentAYlossJson that
            /// ScheduleCFLJson.CurrentAYloss uses, though the detail fields match.
            /// </summary>
            public class CurrentAYlossJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail4JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Separate from the nested TotalLossCFSummaryJson. Its Losssummarydetail5JSon has the
            /// same eight long fields.
            /// </summary>
            public class TotalLossCFSummaryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail5JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Like LossDistributedUnitHolderJSon, this row carries only house property, short-term
            /// and long-term capital gains, and race-horse amounts.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail6JSonJSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Holds per-year rows in ScheduleUD alongside totals. No Tot field is computed from
            /// the list here, so code that edits the rows must update the totals itself. A null
            /// list is left out, but an empty list is written as [].
            /// </summary>
            public class ITRScheduleUDJSon
            {
                /// <summary>
                /// Has no NullValueHandling attribute, so a null CurrAssYr is written as JSON null
                /// unless the serializer's own settings ignore nulls.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                /// <summary>
                /// CurBalCFNY and CurAllowBalCFNY sit outside the Tot group and are likewise set
                /// directly, not derived from the rows.
                /// </summary>
                public long CurAllowBalCFNY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                public long TotBFUDepritAmt { get; set; }
                public long TotAmtAdjOptTaxUs115BAA { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                public long TotalBalCFNY { get; set; }
            }
            /// <summary>
            /// Each row pairs depreciation columns (AmtBFUD, AmtDeprSOCY, BalCFNY) with allowance
            /// columns (AmtBFUAllow, AmtAllowSOCY, AllowBalCFNY). No relation between them is
            /// enforced. For example, setting AmtBFUD = 100 and AmtDeprSOCY = 30 leaves BalCFNY at
            /// 0 until it is assigned.
            /// </summary>
            public class ScheduleUDJSon
            {
                public string AssYr { get; set; }
                public long AmtBFUD { get; set; }
                public long AmtAdjOptTaxUs115BAA { get; set; }
                public long AmtDeprSOCY { get; set; }
                public long BalCFNY { get; set; }
                public long AmtBFUAllow { get; set; }
                public long AmtAllowSOCY { get; set; }
                public long AllowBalCFNY { get; set; }
            }

            /// <summary>
            /// All ten ICDS rows share ICDSinfoJson, and each is dropped from the output when null.
            /// </summary>
            public class ScheduleICDSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson AccPolicyAmtDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson InventoriesValueDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ConstContractsAmtDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson RevenueRcgAmtDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson TangibleFixedAssetDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ForeignExgRatesDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson GovtGrantsDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson SecuritiesDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson BorrowingCostsDetl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ProvAssetsDetl { get; set; }

                /// <summary>
                /// TotalNetAmtDetl lacks the Ignore attribute, so when left null it is written as
                /// JSON null under default settings rather than omitted.
                /// </summary>
                public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                /// <summary>
                /// Has only the increase and decrease totals, without the NetEffect field that each
                /// row has.
                /// </summary>
                public class TotalNetAmtDetlJson
                {
                    public long IncreaseInProfit { get; set; }

                    public long DecreaseInProfit { get; set; }
                }
            }

            /// <summary>
            /// NetEffect is stored independently of the other two values. For example,
            /// IncreaseInProfit = 500 and DecreaseInProfit = 200 leave NetEffect at 0 until it is
            /// set.
            /// </summary>
            public class ICDSinfoJson
            {
                public long IncreaseInProfit { get; set; }
                public long DecreaseInProfit { get; set; }
                public long NetEffect { get; set; }
            }

            /// <summary>
            /// The deduction data sits four levels down: Schedule10AAJSon, then DeductSEZ, then
            /// DedUs10Detail, then Undertaking, then the DedFromUndertakingWithAy list. A null at
            /// any Ignore-marked level drops everything below it.
            /// </summary>
            public class Schedule10AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }
            }

            public class DeductSEZJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DedUs10DetailJSon DedUs10Detail { get; set; }
            }

            public class DedUs10DetailJSon
            {
                /// <summary>
                /// Undertaking has no Ignore attribute, so under default settings a null here is
                /// written as JSON null rather than omitted.
                /// </summary>
                public UndertakingJSon Undertaking { get; set; }

                public class UndertakingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }

                    /// <summary>
                    /// One row per assessment-year unit: AssmtYrUnit is a free string and
                    /// DedUs10Sub its amount. Nothing here checks rows for duplicate or empty
                    /// AssmtYrUnit values.
                    /// </summary>
                    public class DedFromUndertakingWithAyJSon
                    {
                        public string AssmtYrUnit { get; set; }
                        public long DedUs10Sub { get; set; }
                    }
                }

                /// <summary>
                /// TotalDedUs10Sub is not summed from the DedFromUndertakingWithAy rows. It holds
                /// whatever the caller sets, and 0 when unset.
                /// </summary>
                public long TotalDedUs10Sub { get; set; }
            }

        }
    }
}
