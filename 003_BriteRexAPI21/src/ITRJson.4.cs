/*
 * Declares nested data-holder classes that Newtonsoft.Json maps to and from a nested JSON
 * document. Each class holds only auto-properties, and the nesting of property types, not of class
 * declarations, decides the JSON shape. Schedule objects hold per-category wrapper objects, and
 * each wrapper holds one of a few shared row types whose long fields carry amounts. No member
 * computes, sums or checks any value: totals and balances are whatever the caller assigns.
 * Property names, two ShouldSerialize methods and the NullValueHandling attributes decide which
 * keys are written, so changing any of them changes the JSON.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {

        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleOSJson
                {
                    public partial class IncOthThanOwnRaceHorseJson
                    {
                        /// <summary>
                        /// Pairs a list of per-year rows with two summary amounts. The totals are
                        /// stored on their own and nothing here sums the rows into them, so a
                        /// caller that edits the list must also set TotalIncomeBenefit and
                        /// TotalTaxBenefit itself.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            public class TaxAccmltdBalRecPFDtlsJson
                            {

                                /// <summary>
                                /// Kept as plain text, so any string in the JSON is accepted as is,
                                /// with no check on its format.
                                /// </summary>
                                public string AssessmentYear { get; set; }

                                public long IncomeBenefit { get; set; }

                                public long TaxBenefit { get; set; }
                            }

                            /// <summary>
                            /// Has no NullValueHandling attribute, unlike the properties further
                            /// down. A missing list stays null after reading, and nothing here
                            /// stops a null list from being written out as null.
                            /// </summary>
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }

                            public long TotalIncomeBenefit { get; set; }

                            public long TotalTaxBenefit { get; set; }

                        }

                        /// <summary>
                        /// Has the same two members as PTIOthersGrossDtlsJson, so both produce the
                        /// same JSON. They are still distinct C# types, and an instance of one
                        /// cannot be assigned where the other is expected.
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }

                            public long SourceAmount { get; set; }

                        }

                        public class IncChargblSplRateOSJson
                        {
                            public class NRIOsDTAAJson
                            {
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public long DTAAamt { get; set; }

                                    public string NatureOfIncome { get; set; }

                                    public string CountryName { get; set; }

                                    public string CountryCodeExcludingIndia { get; set; }

                                    public long DTAAarticle { get; set; }

                                    /// <summary>
                                    /// Declared as double, while RateAsPerITAct and ApplicableRate
                                    /// are long. Of the three rates, only this one can hold a
                                    /// fractional value.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }

                                    public string TaxRescertifiedFlag { get; set; }

                                    public string ItemNoincl { get; set; }

                                    public long RateAsPerITAct { get; set; }

                                    public long ApplicableRate { get; set; }

                                }

                                /// <summary>
                                /// Rows are kept in the order they appear in the JSON. Nothing here
                                /// removes duplicate rows or checks them against
                                /// TotalAmtTaxUsDTAASchOs.
                                /// </summary>
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            }

                            /// <summary>
                            /// Sits beside the NRIOsDTAA rows but is a separately stored number,
                            /// not derived from the DTAAamt values in those rows.
                            /// </summary>
                            public long TotalAmtTaxUsDTAASchOs { get; set; }

                            public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        }

                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }

                            public long SourceAmount { get; set; }

                        }
                        /// <summary>
                        /// Five independent amounts. TotDeductions is not computed from Expenses,
                        /// UsrIntExp57, IntExp57 or Depreciation, so a mismatch between them goes
                        /// unnoticed in this class.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            public long Expenses { get; set; }

                            public long UsrIntExp57 { get; set; }

                            public long IntExp57 { get; set; }

                            public long Depreciation { get; set; }

                            public long TotDeductions { get; set; }


                        }

                    }

                    /// <summary>
                    /// Stores five amounts side by side. BalanceOwnRaceHorse is not worked out here
                    /// from Receipts and the deduction fields, so every value must be set
                    /// explicitly.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        public long Receipts { get; set; }

                        public long DeductSec57 { get; set; }

                        public long AmtNotDeductibleUs58 { get; set; }

                        public long ProfitChargTaxUs59 { get; set; }

                        public long BalanceOwnRaceHorse { get; set; }

                    }

                    /// <summary>
                    /// This class and each DateRange-only class after it hold a single
                    /// DateRangeTypeOSJson. Their JSON shape is therefore identical, and the class
                    /// names only keep them apart as C# types.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }

                    public class DividendIncUs115BBDAaiiiJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }

                    public class IncFrmLotteryJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }

                    public class IncFrmOnGamesJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }

                    public class DividendDTAAJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    public class DividendIncUs115A1aiJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class DividendIncUs115A1aAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }

                    public class DividendIncUs115ACJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }

                    public class DividendIncUs115AD1iDivJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }

                    public class DividendIncUs115AD1IBdSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }
                }

                /// <summary>
                /// Each category wrapper holds one IncCYLA row, and three row shapes are shared
                /// among them. IncCYLAHPJson has no HPlossCurYrSetoff, IncCYLABusJson has no
                /// BusLossSetoff, and IncCYLAOSJson has no OthSrcLossNoRaceHorseSetoff. In each
                /// case, a category never carries a set-off column for its own kind of loss.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }

                    }

                    public class BusProfExclSpecProfJson
                    {
                        public IncCYLABusJson IncCYLA { get; set; }

                    }

                    /// <summary>
                    /// Like BusProfExclSpecProfJson and SpecifiedIncJSon, this wraps
                    /// IncCYLABusJson. A field added to that row type therefore appears under all
                    /// three business categories at once.
                    /// </summary>
                    public class SpeculativeIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }

                    }

                    public class SpecifiedIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }

                    }

                    /// <summary>
                    /// This and the other capital-gain wrappers, the race-horse wrapper and
                    /// IncOSDTAAJson all reuse IncCYLAJson, which has all five columns. Editing
                    /// IncCYLAJson changes every one of those JSON objects together.
                    /// </summary>
                    public class STCG20PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class STCG30PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class STCGAppRateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class STCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class LTCG12_5PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class LTCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }


                    /// <summary>
                    /// The only wrapper built on IncCYLAOSJson, so its JSON row has no
                    /// OthSrcLossNoRaceHorseSetoff key.
                    /// </summary>
                    public class OthSrcExclRaceHorseJson
                    {
                        public IncCYLAOSJson IncCYLA { get; set; }
                    }

                    public class OthSrcRaceHorseJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class IncOSDTAAJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    /// <summary>
                    /// The three totals line up with the three set-off columns of the row types. No
                    /// code here adds up the category rows to fill them.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }

                        public long TotBusLoss { get; set; }

                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }

                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long BusLossSetoff { get; set; }

                        public long OthSrcLossNoRaceHorseSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }

                    }

                    public class IncCYLAJson
                    {
                        /// <summary>
                        /// Defaults to 0 when absent from the JSON. Because a long cannot be null,
                        /// an unset amount cannot be told apart from a real zero.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long HPlossCurYrSetoff { get; set; }

                        public long BusLossSetoff { get; set; }

                        public long OthSrcLossNoRaceHorseSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long HPlossCurYrSetoff { get; set; }

                        public long BusLossSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long HPlossCurYrSetoff { get; set; }

                        public long OthSrcLossNoRaceHorseSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// TotalLossSetOffJson and LossRemAftSetOffJson follow the same three loss
                    /// columns. Neither is derived from the rows or from TotalCurYrJson; both are
                    /// plain stored values.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }

                        public long TotBusLossSetoff { get; set; }

                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }

                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }

                        public long BalBusLossAftSetoff { get; set; }

                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }


                    public string CYLAEditFlag { get; set; }

                    /// <summary>
                    /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus a
                    /// property name before writing that property, and leaves the key out when it
                    /// returns false. A null or empty flag is therefore dropped, while any other
                    /// string, including whitespace, is written. Renaming CYLAEditFlag without
                    /// renaming this method breaks the link silently, so the method is never
                    /// called.
                    /// </summary>
                    public bool ShouldSerializeCYLAEditFlag()
                    {
                        if (string.IsNullOrEmpty(CYLAEditFlag))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// With Newtonsoft.Json's default naming, the JSON key is the property name,
                    /// not the class name. Renaming a property renames its key.
                    /// </summary>
                    public HPJSon HP { get; set; }

                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

                    /// <summary>
                    /// The key written here is "SpeculationIncome", taken from the property name,
                    /// even though the type is called SpeculativeIncJSon.
                    /// </summary>
                    public SpeculativeIncJSon SpeculationIncome { get; set; }

                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }

                    public STCG20PerJson STCG20Per { get; set; }

                    public STCG30PerJson STCG30Per { get; set; }

                    public STCGAppRateJson STCGAppRate { get; set; }

                    public STCGDTAARateJson STCGDTAARate { get; set; }

                    public LTCG12_5PerJson LTCG12_5Per { get; set; }

                    public LTCGDTAARateJson LTCGDTAARate { get; set; }

                    /// <summary>
                    /// Named OthSrcExclRaceHorseLottery here but OthSrcExclRaceHorse in
                    /// ScheduleBFLAJson. The two schedules therefore use different JSON keys for
                    /// their matching category.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }

                    /// <summary>
                    /// The key is "ProfitFrmRaceHorse", while the wrapper type is
                    /// OthSrcRaceHorseJson. The same key name is used in ScheduleBFLAJson.
                    /// </summary>
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }

                    public IncOSDTAAJson IncOSDTAA { get; set; }

                    public TotalCurYrJson TotalCurYr { get; set; }

                    public TotalLossSetOffJson TotalLossSetOff { get; set; }

                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                }

                /// <summary>
                /// Mirrors the ScheduleCYLAJson category layout, but each wrapper holds an IncBFLA
                /// row. Most wrappers use IncBFLAJson, while OthSrcExclRaceHorse and IncOSDTAA use
                /// IncBFLAWithPreJSon, which lacks BFlossPrevYrUndSameHeadSetoff.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    public class HPBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    public class BusProfExclSpecProfBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    public class SpeculativeIncBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    public class SpecifiedIncBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    public class STCG20PerBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    /// <summary>
                    /// Spelled differently from the neighbouring BFLA wrappers, but only the
                    /// property name STCG30Per reaches the JSON, so the key matches
                    /// ScheduleCYLAJson.
                    /// </summary>
                    public class STCG30PerBGLAJson
                    {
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

                    public class LTCG12_5PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    public class LTCGDTAARateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    public class OthSrcExclRaceHorseBFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }

                    }

                    public class OthSrcRaceHorseBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }

                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }

                    }

                    /// <summary>
                    /// The three totals match the three set-off columns of IncBFLAJson. They are
                    /// stored, not summed from the category rows.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }

                        public long TotUnabsorbedDeprSetoff { get; set; }

                        public long TotAllUs35cl4Setoff { get; set; }

                    }

                    public class IncBFLAJSon
                    {
                        /// <summary>
                        /// Nothing in these classes copies this value from the ScheduleCYLAJson
                        /// rows. It is a separate number the caller must keep in step.
                        /// </summary>
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }

                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }

                        public long BFUnabsorbedDeprSetoff { get; set; }

                        public long BFAllUs35Cl4Setoff { get; set; }

                        /// <summary>
                        /// Like every other amount here, this is stored rather than derived, so it
                        /// is not recomputed when the set-off fields change.
                        /// </summary>
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }

                    }

                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }

                        public long BFUnabsorbedDeprSetoff { get; set; }

                        public long BFAllUs35Cl4Setoff { get; set; }

                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }

                    }

                    public string BFLAEditFlag { get; set; }

                    /// <summary>
                    /// Follows the same ShouldSerialize pattern as ScheduleCYLAJson. A null or
                    /// empty BFLAEditFlag is left out of the output, and any other value is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeBFLAEditFlag()
                    {
                        if (string.IsNullOrEmpty(BFLAEditFlag))
                            return false;
                        else
                            return true;
                    }

                    public HPBFLAJSon HP { get; set; }

                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }

                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }

                    public STCG20PerBFLAJSon STCG20Per { get; set; }

                    public STCG30PerBGLAJson STCG30Per { get; set; }

                    public STCGAppRateBFLAJson STCGAppRate { get; set; }

                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

                    public LTCG12_5PerBFLAJson LTCG12_5Per { get; set; }

                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }

                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }

                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }

                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                    /// <summary>
                    /// A plain amount on the schedule itself rather than inside a wrapper. It is
                    /// not derived from the rows or from TotalBFLossSetOff.
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                }

                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null value is left out of the written JSON
                    /// instead of being written as null. On reading, a JSON null for this key
                    /// leaves the property as it was.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }

                    /// <summary>
                    /// The blank line before the property does not matter. The attribute still
                    /// applies to the next member, so this property is also dropped when null.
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
                    /// Each year-specific slot is an independent property. Setting one does not
                    /// affect LossCFCurrentAssmntYear or the other years, and each is omitted
                    /// separately when null.
                    /// </summary>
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2026Json LossCFCurrentAssmntYear2026 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                    /// <summary>
                    /// Lacks the NullValueHandling attribute its neighbours have. A null value here
                    /// is not dropped by this class and can appear as an explicit null key.
                    /// </summary>
                    public CurrentAYlossJson CurrentAYloss { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }

                    /// <summary>
                    /// Like CurrentAYloss, this has no NullValueHandling attribute, so whether a
                    /// null value is written depends on the serializer settings alone.
                    /// </summary>
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }

                    /// <summary>
                    /// The summary is stored next to the per-year slots, but nothing here builds it
                    /// from them. Callers must fill it in themselves.
                    /// </summary>
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                }

            }

        }
    }


}
