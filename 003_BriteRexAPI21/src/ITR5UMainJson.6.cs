/*
 * Defines nested data shapes that Newtonsoft.Json fills from JSON and writes back to JSON. By
 * default each property name is the JSON key. All classes are nested partial types under
 * ITR5UMainJson.ITRJson.ITR5Json, so these members join the other parts of the same classes.
 * ScheduleOSJson gains income-detail records. ScheduleCYLAJson and ScheduleBFLAJson each hold many
 * one-property wrapper classes that share a few row shapes. ScheduleCFLJson gains year-keyed
 * carry-forward members whose nulls are skipped. There is no logic here: every value passes
 * through the serializer unchanged, so renaming a property changes the JSON key it reads and
 * writes.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5UMainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleOSJson
                {
                    public partial class IncOthThanOwnRaceHorseJson
                    {
                        public partial class IncChargblSplRateOSJson
                        {
                            /// <summary>
                            /// Reference-typed member: if the JSON has no NRIOsDTAA key, or it is
                            /// null, this stays null, so callers must check before reaching into
                            /// NRIDTAADtlsSchOS.
                            /// </summary>
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }
                            public class NRIOsDTAAJson
                            {
                                /// <summary>
                                /// A missing key leaves this list null rather than empty, while an
                                /// empty JSON array gives an empty list. Rows keep the order of the
                                /// JSON array, and duplicate rows are kept as separate entries.
                                /// </summary>
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                                public class NRIDTAADtlsSchOSJson
                                {
                                    /// <summary>
                                    /// The long fields in this row read as 0 when their key is
                                    /// absent, so an omitted amount cannot be told apart from an
                                    /// explicit zero.
                                    /// </summary>
                                    public long DTAAamt { get; set; }
                                    public string NatureOfIncome { get; set; }
                                    public string CountryName { get; set; }
                                    public string CountryCode { get; set; }
                                    public long DTAAarticle { get; set; }
                                    /// <summary>
                                    /// RateAsPerTreaty is the only double in this row, so it can
                                    /// hold a fractional rate such as 12.5. RateAsPerITAct and
                                    /// ApplicableRate are long and hold whole numbers only.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }
                                    /// <summary>
                                    /// Kept as free text: nothing here limits the flag to
                                    /// particular values, and it stays null when the key is
                                    /// missing.
                                    /// </summary>
                                    public string TaxRescertifiedFlag { get; set; }
                                    public string ItemNoincl { get; set; }
                                    public long RateAsPerITAct { get; set; }
                                    public long ApplicableRate { get; set; }

                                }
                            }
                        }
                        /// <summary>
                        /// A plain description and amount pair; SourceAmount defaults to 0 and
                        /// SourceDescription to null when their keys are absent.
                        /// </summary>
                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }

                        }
                        /// <summary>
                        /// TotDeductions is stored, not calculated: nothing here adds up Expenses,
                        /// UsrIntExp57, IntExp57 and Depreciation. Whoever fills the object keeps
                        /// the total consistent, for example 100 + 0 + 50 + 25 must be written as
                        /// 175 by hand.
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
                    /// Five independent longs; BalanceOwnRaceHorse is carried as received and is
                    /// not derived from Receipts or the deduction fields.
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
                    /// This class and the next two have the same single DateRange member of one
                    /// shared type. They are separate classes only so that each can be named on its
                    /// own, and JSON for any of them has the same shape.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class IncFrmLotteryJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    public class DividendDTAAJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                }
                /// <summary>
                /// Each top-level property wraps one IncCYLA row, and the wrapper's type picks one
                /// of four row shapes: IncCYLAHPJson, IncCYLABusJson, IncCYLAOSJson, or the widest,
                /// IncCYLAJson. The shape decides which set-off columns a category can carry in
                /// JSON; a column a shape lacks is simply not read or written for that category.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    public HPJSon HP { get; set; }
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The JSON key is OthSrcExclRaceHorseLottery, the property name, not the
                    /// wrapper's type name.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff are stored side by side. No
                    /// code here checks them against the per-category rows, so a mismatch passes
                    /// through unnoticed.
                    /// </summary>
                    public TotalCurYrJson TotalCurYr { get; set; }
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                    /// <summary>
                    /// The HP row uses IncCYLAHPJson, which has BusLossSetoff and
                    /// OthSrcLossNoRaceHorseSetoff but no HPlossCurYrSetoff column.
                    /// </summary>
                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// The three business wrappers, BusProfExclSpecProf, SpeculationIncome and
                    /// SpecifiedBusIncome, all use IncCYLABusJson, which has no BusLossSetoff
                    /// column.
                    /// </summary>
                    public class BusProfExclSpecProfJson
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    public class SpeculativeIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    public class SpecifiedIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// The capital-gain wrappers from here through LTCGDTAARateJson all point to
                    /// the same IncCYLAJson shape. Only their JSON keys tell them apart.
                    /// </summary>
                    public class STCG15PerJson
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
                    public class LTCG10PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class LTCG20PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class LTCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Uses IncCYLAOSJson, which leaves out OthSrcLossNoRaceHorseSetoff, unlike
                    /// ProfitFrmRaceHorse and IncOSDTAA below, which use the full IncCYLAJson.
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
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// No arithmetic links these columns. IncOfCurYrAfterSetOff is carried exactly
                    /// as supplied. With IncOfCurYrUnderThatHead 1000, BusLossSetoff 200 and
                    /// OthSrcLossNoRaceHorseSetoff 100, a value of 700 is only present if the
                    /// producer wrote 700.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// The widest current-year row, with all three set-off columns; seven of the
                    /// sixteen category wrappers use it.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Same as IncCYLAJson minus OthSrcLossNoRaceHorseSetoff; a JSON value under
                    /// that key for this row is not mapped to any property here.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Same as IncCYLAJson minus BusLossSetoff; used only by the three business
                    /// categories.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Three stored totals that are not computed from the rows above.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }
                    /// <summary>
                    /// Balance figures after set-off, each stored as received with no relation
                    /// enforced to TotalCurYr or TotalLossSetOff.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }
                }
                /// <summary>
                /// Mirrors ScheduleCYLAJson, but each wrapper holds an IncBFLA row of one of two
                /// shapes. IncomeOfCurrYrAftCYLABFLA sits directly on the schedule as a plain long
                /// instead of inside a wrapper.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    /// <summary>
                    /// The wrapper type is spelled STCG30PerBGLAJson, but only the property name
                    /// STCG30Per reaches the JSON, so the type name has no effect on serialized
                    /// output.
                    /// </summary>
                    public STCG30PerBGLAJson STCG30Per { get; set; }
                    public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The key here is OthSrcExclRaceHorse, whereas ScheduleCYLAJson uses
                    /// OthSrcExclRaceHorseLottery for its matching member, so code that maps
                    /// between the two schedules cannot assume identical key names.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }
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
                    public class STCG15PerBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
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
                    /// <summary>
                    /// Uses IncBFLAWithPreJSon, which has no BFlossPrevYrUndSameHeadSetoff column;
                    /// IncOSDTAA below shares this shape.
                    /// </summary>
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
                    /// Three stored totals across the BFLA rows; nothing here sums the rows to
                    /// check them.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }
                    /// <summary>
                    /// Carries the figure taken from the current-year stage alongside three set-off
                    /// amounts and the resulting figure, all stored as given with no calculation in
                    /// this class.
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
                    /// IncBFLAJSon without BFlossPrevYrUndSameHeadSetoff; a JSON value under that
                    /// key is not mapped to any property of this shape.
                    /// </summary>
                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore makes Newtonsoft.Json omit the key entirely when
                    /// this property is null on write, and skip a JSON null on read, so the
                    /// property keeps its current value. The same attribute is repeated on each
                    /// year member through LossCFCurrentAssmntYear2021.
                    /// </summary>
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear and LossCFCurrentAssmntYear2021 are separate keys
                    /// with separate types, so both can appear in the same JSON object.
                    /// </summary>
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                    [JsonProperty(NullValueHandling =
                        NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                    /// <summary>
                    /// The members from here down have no NullValueHandling attribute, so on write
                    /// they follow the serializer's own settings; with the default settings a null
                    /// one is written out as null rather than left out.
                    /// </summary>
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                    /// <summary>
                    /// This nested LossSummaryDetailJson is a different type from the one inside
                    /// CurrentYearDistrUnitHolderJson despite the same simple name, so code outside
                    /// must qualify it by its enclosing class.
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            /// <summary>
                            /// Three business carry-forward columns appear here that the
                            /// unit-holder summary below lacks.
                            /// </summary>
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
                        /// A narrower summary with four of the seven columns in
                        /// CurrentYearLossCFJson: the HP, STCG, LTCG and race-horse amounts, with
                        /// no business columns.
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
                    /// The year classes differ only in which detail shape they hold. The 9th, 8th
                    /// and 7th years use CarryFwdLossDetailSpcfBusJson, the 6th through 3rd use
                    /// CarryFwdLossWithoutSpecBusOSJson, and the 2nd, previous and current years
                    /// use CarryFwdLossDetailJson. Moving a year to another shape changes which
                    /// JSON keys it accepts.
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
                    /// <summary>
                    /// From the 6th year back to the 3rd, the detail type switches to
                    /// CarryFwdLossWithoutSpecBusOSJson, so these four years share one JSON layout
                    /// that differs from the three older years.
                    /// </summary>
                    public class LossCFFromPrev6thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrev5thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrev4thYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// From here to the current year, the detail type is CarryFwdLossDetailJson,
                    /// shared by these three year members.
                    /// </summary>
                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYearJson
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                }
            }
        }
    }
}
