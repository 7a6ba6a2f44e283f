/*
 * Defines the object shapes that Newtonsoft.Json turns into the JSON for the carry-forward loss
 * (CFL), UD, ICDS, 10AA and 80G schedules, nested inside ITR6_23MainJson.ITRJSon. The classes only
 * hold data. A caller fills the properties and hands the root object to the serializer, which
 * walks each nested object and writes each public property under its own C# name, because no
 * property here sets a JSON name. Reference members marked with NullValueHandling.Ignore disappear
 * from the output when left null, so leaving a section unset is how it is dropped. No type here
 * computes a total: every sum is a stored value that the caller sets.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using BriteRex.API21;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            #region Schedule CFL - CARRY FORWARD AND SET OFF OF LOSS
            public partial class ScheduleCFLJson
            {
                /// <summary>
                /// Each section object below is left out of the JSON when null, so a caller omits a
                /// section by not creating it. A section object that is created but never filled is
                /// still written, and its Int64 members hold 0 unless they are set.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; } //1
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; } //2
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; } //3
                /// <summary>
                /// CurrentAYloss and CurrentYearDistrUnitHolder share the same trailing mark but
                /// are separate properties with separate keys. Both can appear in the same output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; } //3
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; } //4
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; } //5



                //ITR 5 json



                public class CurrentYearLossCFJson
                {
                    /// <summary>
                    /// The JSON key is LossSummaryDetail, taken from the property name. It
                    /// therefore matches the key used in the other wrappers even where the nested
                    /// class names differ.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                /// <summary>
                /// Uses its own nested LossSummaryDetailJson with four members, not the
                /// eight-member LosssummarydetailJSon. This section's LossSummaryDetail object
                /// therefore carries only TotalHPPTILossCF, TotalSTCGPTILossCF, TotalLTCGPTILossCF
                /// and OthSrcLossRaceHorseCF.
                /// </summary>
                public class CurrentYearDistrUnitHolderJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                    /// <summary>
                    /// This name differs only in letter case from LosssummarydetailJSon. C# treats
                    /// them as two unrelated types, and code outside refers to this one as
                    /// CurrentYearDistrUnitHolderJson.LossSummaryDetailJson.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        /// <summary>
                        /// Int64 members carry no null handling and are always numbers. A member
                        /// never assigned reads 0, and the JSON cannot tell it apart from a real
                        /// zero.
                        /// </summary>
                        public Int64 TotalHPPTILossCF { get; set; }
                        public Int64 TotalSTCGPTILossCF { get; set; }
                        public Int64 TotalLTCGPTILossCF { get; set; }
                        public Int64 OthSrcLossRaceHorseCF { get; set; }
                    }
                }

                /// <summary>
                /// The nine LossCFFromPrev wrappers and the four LossCFCurrentAssmntYear wrappers
                /// each hold one CarryFwdLossDetail and differ only in its type. The 9th to 5th
                /// years use CarryFwdLossDetailSpcfBusJson, the 4th year to the previous year use
                /// CarryFwdLossWithoutSpecBusOSJson, and the current-year wrappers use
                /// CarryFwdLossDetailJson. Changing the type for a year changes the keys that
                /// year's entry emits.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    /// <summary>
                    /// When CarryFwdLossDetail is null, the wrapper itself is still written as an
                    /// empty object {} if a parent property refers to it.
                    /// </summary>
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

                /// <summary>
                /// From this year on, the detail type switches to CarryFwdLossWithoutSpecBusOSJson.
                /// That type carries seven more loss figures besides LossFrmSpecifiedBusCF.
                /// </summary>
                public class LossCFFromPrev4thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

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

                /// <summary>
                /// The current-year wrappers use CarryFwdLossDetailJson, the widest shape. It adds
                /// LossFrmSpecBusCF and OthSrcLossRaceHorseCF to the members of
                /// CarryFwdLossWithoutSpecBusOSJson.
                /// </summary>
                public class LossCFCurrentAssmntYearJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// The three year-suffixed wrappers have the same shape as
                /// LossCFCurrentAssmntYearJson. Only the class name differs, and the JSON key comes
                /// from whichever parent property holds them.
                /// </summary>
                public class LossCFCurrentAssmntYear2021Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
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

                public class CarryFwdLossWithoutSpecBusOSJson
                {
                    /// <summary>
                    /// DateOfFiling is a plain string. Nothing here parses or checks its format, so
                    /// the serializer writes whatever text the caller sets.
                    /// </summary>
                    public string DateOfFiling { get; set; }

                    /// <summary>
                    /// Newtonsoft.Json looks for a public bool method named ShouldSerialize
                    /// followed by the property name, and skips that property when the method
                    /// returns false. Here null and "" both return false, so DateOfFiling is left
                    /// out. A string of spaces is not empty and is still written. Renaming either
                    /// the method or the property breaks the pairing, and the date is then treated
                    /// like any other property.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// These eight Int64 figures have no attribute, so each is written as a number
                    /// even when it is 0, and an entry never filled emits eight zeros.
                    /// </summary>
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                }

                /// <summary>
                /// Holds only a filing date and LossFrmSpecifiedBusCF, so an entry for the oldest
                /// years writes at most two keys and, when the date is null, just one.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public string DateOfFiling { get; set; }

                    /// <summary>
                    /// Same pairing rule as the method above: a null or "" DateOfFiling is left
                    /// out, and any other text, including whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling))
                            return false;
                        return true;
                    }

                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                }

                /// <summary>
                /// The widest detail shape: a filing date plus ten Int64 loss figures, each written
                /// as a number whether or not it was set.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    public string DateOfFiling { get; set; }

                    /// <summary>
                    /// A null or empty DateOfFiling is skipped by the serializer through this
                    /// method. Every other value is emitted unchanged.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling))
                            return false;
                        return true;
                    }

                    public Int64 TotalHPPTILossCF { get; set; }

                    public Int64 BroughtFrwrdBusLoss { get; set; }

                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    /// <summary>
                    /// LossFrmSpecBusCF and the next property, LossFrmSpecifiedBusCF, are
                    /// independent members written under two separate keys. Setting one leaves the
                    /// other at whatever it holds, 0 by default.
                    /// </summary>
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, TotalLossCFSummary, CurrentAYloss
                /// and CurrentYearLossCF all wrap LosssummarydetailJSon. A member added to that
                /// class appears in all five sections.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class AdjTotBFLossInBFLAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class TotalLossCFSummaryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                /// <summary>
                /// Eight Int64 totals. Unlike CarryFwdLossDetailJson, this class has no
                /// DateOfFiling, BroughtFrwrdBusLoss or AmtAdjAccOptTaxUs115BAA_115BA. Nothing adds
                /// the year entries into these totals; they hold what the caller assigns.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// This class differs only in case from CurrentAYlossJSon further down. The two are
                /// distinct types in different enclosing classes.
                /// </summary>
                public class CurrentAYlossJson

                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }
            #endregion





            //ITR 6 Json
            #region Schedule CFL - CARRY FORWARD AND SET OFF OF LOSS
            public class LossDistributedUnitHolderJSon
            {
                /// <summary>
                /// These types sit directly under ITRJSon, not under ScheduleCFLJson. A null
                /// LossSummaryDetail is dropped from the output, leaving an empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }

            }

            /// <summary>
            /// Writes the same four keys as CurrentYearDistrUnitHolderJson.LossSummaryDetailJson,
            /// so the two produce identical JSON, but a value of one type cannot be assigned where
            /// the other is expected.
            /// </summary>
            public class Losssummarydetail1JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            public class BalanceAvlTotalOfEarlierYrJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail2JSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Losssummarydetail2JSon through Losssummarydetail5JSon repeat the eight members of
            /// LosssummarydetailJSon in the same order. Each is a separate type, so a change to one
            /// does not reach the others.
            /// </summary>
            public class Losssummarydetail2JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// This name differs only in case from ScheduleCFLJson.AdjTotBFLossInBFLAJson. The two
            /// are unrelated types whose LossSummaryDetail members write the same eight keys.
            /// </summary>
            public class AdjTotBFLossInBFLAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail3JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Same layout as ScheduleCFLJson.CurrentAYlossJson but a distinct type, because the
            /// case and the enclosing class both differ.
            /// </summary>
            public class CurrentAYlossJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail4JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Wraps Losssummarydetail5JSon. As with the other wrappers, a null detail leaves just
            /// {}.
            /// </summary>
            public class TotalLossCFSummaryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail5JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Pairs with the four-member Losssummarydetail6JSonJSon, so this section emits the
            /// same four keys as LossDistributedUnitHolderJSon.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail6JSonJSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }
            #endregion

            #region Schedule UD
            /// <summary>
            /// Holds the per-year rows plus two groups of totals. The Deprit group
            /// (TotBFUDepritAmt, TotAmtAdjOptTaxUs115BAA, TotCurYrdepritSetoffInc,
            /// TotDepritBalCFNY) and the Allow group (TotBFUAllowAmt, TotCurYrAllowSetoffInc,
            /// TotalBalCFNY) mirror the row members by name. Nothing here sums the rows: two rows
            /// with BalCFNY 100 and 250 give TotDepritBalCFNY 350 only if the caller assigns it.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                /// <summary>
                /// CurrAssYr is free text with no attribute and no format check, so a null value
                /// falls to the serializer's own null setting.
                /// </summary>
                public string CurrAssYr { get; set; }
                public Int64 CurBalCFNY { get; set; }
                public Int64 CurAllowBalCFNY { get; set; }
                /// <summary>
                /// A null ScheduleUD is omitted, but an empty list is not null and is written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                public Int64 TotBFUDepritAmt { get; set; }
                public Int64 TotAmtAdjOptTaxUs115BAA { get; set; }
                public Int64 TotCurYrdepritSetoffInc { get; set; }
                public Int64 TotDepritBalCFNY { get; set; }

                public Int64 TotBFUAllowAmt { get; set; }
                public Int64 TotCurYrAllowSetoffInc { get; set; }
                public Int64 TotalBalCFNY { get; set; }
            }

            public class ScheduleUDJSon
            {
                /// <summary>
                /// One row per AssYr. The first four amounts pair with the Deprit totals and the
                /// last three with the Allow totals of the parent.
                /// </summary>
                public string AssYr { get; set; }
                public Int64 AmtBFUD { get; set; }
                public Int64 AmtAdjOptTaxUs115BAA { get; set; }
                public Int64 AmtDeprSOCY { get; set; }
                public Int64 BalCFNY { get; set; }

                public Int64 AmtBFUAllow { get; set; }
                public Int64 AmtAllowSOCY { get; set; }
                public Int64 AllowBalCFNY { get; set; }
            }
            #endregion

            #region Schedule ICDS

            /// <summary>
            /// A flat list of ten Int64 amounts and two totals, all written as numbers even when 0.
            /// </summary>
            public class ScheduleICDSJson
            {
                public Int64 AccPolicyAmt { get; set; }
                public Int64 InventoriesValue { get; set; }
                public Int64 ConstContractsAmt { get; set; }
                public Int64 RevenueRcgAmt { get; set; }
                public Int64 TangibleFixedAsset { get; set; }
                public Int64 ForeignExgRates { get; set; }
                public Int64 GovtGrants { get; set; }
                public Int64 Securities { get; set; }
                public Int64 BorrowingCosts { get; set; }
                public Int64 ProvAssets { get; set; }
                /// <summary>
                /// TotalNetAmt and TotalNetAmtNegative are two independent keys. Nothing here
                /// derives either from the ten amounts above or keeps them in step with each other.
                /// </summary>
                public Int64 TotalNetAmt { get; set; }
                public Int64 TotalNetAmtNegative { get; set; }
            }
            #endregion

            #region Schedule 10AA - DEDUCTION IN RESPECT OF UNITS TO BE DIVIDED

            //ITR 5 Json
            public class Schedule10AAJSon
            {
                /// <summary>
                /// The chain runs Schedule10AAJSon, DeductSEZ, DedUs10Detail, Undertaking, then the
                /// list of rows. The first two links are dropped when null.
                /// </summary>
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
                /// Undertaking has no attribute, so when it is null the serializer's own null
                /// setting decides whether it is written, unlike the links above it.
                /// </summary>
                public UndertakingJSon Undertaking { get; set; }
                /// <summary>
                /// A stored total, not computed here: rows with DedUs10Sub 40 and 60 give 100 only
                /// if the caller sets TotalDedUs10Sub to it.
                /// </summary>
                public Int64 TotalDedUs10Sub { get; set; }

                public class UndertakingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }

                    /// <summary>
                    /// One row per AssmtYrUnit string with its DedUs10Sub amount. A null
                    /// DedFromUndertakingWithAy list is omitted, while an empty list is written as
                    /// [].
                    /// </summary>
                    public class DedFromUndertakingWithAyJSon
                    {
                        public string AssmtYrUnit { get; set; }
                        public Int64 DedUs10Sub { get; set; }
                    }
                }
            }
            #endregion

            #region Schedule 80G - DEDUCTIONS IN RESPECT OF DONATIONS

            /// <summary>
            /// Four optional donation categories, each dropped when null, followed by four grand
            /// totals written as numbers.
            /// </summary>
            public class Schedule80GJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJSon Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }

                /// <summary>
                /// Nothing here adds the per-category totals into these four fields; they hold
                /// whatever the caller assigns, 0 by default.
                /// </summary>
                public Int64 TotalDonationsUs80GCash { get; set; }
                public Int64 TotalDonationsUs80GOtherMode { get; set; }
                public Int64 TotalDonationsUs80G { get; set; }
                public Int64 TotalEligibleDonationsUs80G { get; set; }
            }

            /// <summary>
            /// The donee list is omitted when null. The four category totals are stored
            /// independently of the rows in that list.
            /// </summary>
            public class Don100PercentJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DoneeDetailJSon> DoneeDetail { get; set; }

                public Int64 TotDon100PercentCash { get; set; }
                public Int64 TotDon100PercentOtherMode { get; set; }
                public Int64 TotDon100Percent { get; set; }
                public Int64 TotElgDon100Percent { get; set; }
            }

            /// <summary>
            /// Per-donee row. DonationAmtCash, DonationAmtOtherMode, DonationAmt and DonationElgAmt
            /// are separate stored values, and DonationAmt is not computed from the other two.
            /// </summary>
            public class DoneeDetailJSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                /// <summary>
                /// A null AddressDetail is left out. DoneeName and DoneePAN have no attribute, so a
                /// null value there falls to the serializer's own setting.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJSon AddressDetail { get; set; }

                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }

            /// <summary>
            /// PinCode is an Int64, so it is written as a JSON number rather than a string.
            /// </summary>
            public class AddressDetailJSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }

            /// <summary>
            /// Same pattern as Don100PercentJSon: a donee list omitted when null, plus four stored
            /// totals under this category's own key names.
            /// </summary>
            public class Don50PercentNoApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail1JSon> DoneeDetail { get; set; }

                public Int64 TotDon50PercentNoApprReqdCash { get; set; }
                public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }
                public Int64 TotDon50PercentNoApprReqd { get; set; }
                public Int64 TotElgDon50PercentNoApprReqd { get; set; }

            }

            /// <summary>
            /// Doneedetail1JSon, Doneedetail2JSon and Doneedetail3JSon repeat the members of
            /// DoneeDetailJSon, and Addressdetail1JSon and Addressdetail2JSon repeat
            /// AddressDetailJSon. Each category has its own types, but all write the same keys.
            /// </summary>
            public class Doneedetail1JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail1JSon AddressDetail { get; set; }

                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }

            }

            public class Addressdetail1JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }

            /// <summary>
            /// Its last two totals use the key names TotDon100Percent and TotElgDon100Percent, the
            /// same as in Don100PercentJSon. They sit in different JSON objects, so the keys do not
            /// collide.
            /// </summary>
            public class Don100PercentApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail2JSon> DoneeDetail { get; set; }

                public Int64 TotDon100PercentApprReqdCash { get; set; }
                public Int64 TotDon100PercentApprReqdOtherMode { get; set; }
                public Int64 TotDon100Percent { get; set; }
                public Int64 TotElgDon100Percent { get; set; }
            }

            public class Doneedetail2JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail2JSon AddressDetail { get; set; }

                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }

            }

            public class Addressdetail2JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }

            public partial class Don50PercentApprReqdJSon
            {
                /// <summary>
                /// The class is declared partial, so other parts may add members. The part here
                /// holds the donee list, dropped when null, and three stored totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail3JSon> DoneeDetail { get; set; }

                public Int64 TotDon50PercentApprReqdCash { get; set; }
                public Int64 TotDon50PercentApprReqdOtherMode { get; set; }
                public Int64 TotDon50PercentApprReqd { get; set; }
            }
            #endregion
        }
    }
}
