/*
 * Declares Newtonsoft.Json data classes, nested in ITR6_22MainJson.ITRJSon, for the
 * ScheduleCYLAJSon, ScheduleBFLAJSon and ScheduleCFLJson sections. Each schedule holds one
 * optional property per head. Each head is a thin wrapper around a single row object (IncCYLA or
 * IncBFLA), and each row carries Int64 columns. The classes hold only auto-properties, so they
 * compute nothing: callers must fill every column, including totals and after-set-off amounts,
 * before serializing. Object-valued properties are marked NullValueHandling.Ignore, so unset heads
 * are left out of the output, while Int64 columns are always written and read back as 0 when their
 * key is absent.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// A head property stays null until a caller assigns it, and
                /// NullValueHandling.Ignore then leaves its key out. A schedule with only STCG15Per
                /// set serializes as {"STCG15Per":{...}} with no keys for the other heads.
                /// STCG15PerJSon and the other gain types here are not nested in this class, so
                /// they resolve to the ITRJSon-level wrappers, whose row is the five-column
                /// IncCYLAJSon. No property sets a PropertyName, so JSON keys are the property
                /// names and renaming one changes the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG15PerJSon STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG30PerJSon STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGAppRateJSon STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGDTAARateJSon STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG10PerJSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG20PerJSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCGDTAARateJSon LTCGDTAARate { get; set; }

                /// <summary>
                /// OthSrcExclRaceHorseLotteryJSon is declared both inside this class and directly
                /// under ITRJSon, and C# name lookup picks the nested one. This head's row is
                /// therefore IncCYLAOSJson, which has four columns and no
                /// OthSrcLossNoRaceHorseSetoff, rather than IncCYLAJSon. Renaming or moving the
                /// nested class would silently switch this property to the outer five-column shape.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                /// <summary>
                /// ProfitFrmRaceHorseJSon and IncOSDTAAJSon have no nested namesake in this class,
                /// so these two heads use the ITRJSon-level wrappers and the five-column
                /// IncCYLAJSon row.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJSon IncOSDTAA { get; set; }
                /// <summary>
                /// TotalLossSetOff and LossRemAftSetOff hold bare Int64 totals. Nothing here sums
                /// the head rows into them, so a caller that changes any head's set-off must also
                /// update these totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }

                /// <summary>
                /// This wrapper and the three below all use BusIncCYLAJson as their row. That row
                /// has HPlossCurYrSetoff and OthSrcLossNoRaceHorseSetoff columns but no
                /// BusLossSetoff column. The four wrappers differ only in class name, and class
                /// names never reach the JSON.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public class BusProfExclSpecProfJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public class SpeculationIncomeJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public class SpecifiedBusIncomeJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Row for the four wrappers above. Int64 cannot be null and carries no
                /// NullValueHandling, so all four columns are written on every serialization, and a
                /// missing key deserializes to 0.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 HPlossCurYrSetoff { get; set; }
                    public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// Its row, IncCYLAHPJson, has BusLossSetoff where the business rows have
                /// HPlossCurYrSetoff, so the column set depends on which head holds the row.
                /// </summary>
                public class HPCYLAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAHPJson IncCYLA { get; set; }
                }

                public class IncCYLAHPJson
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Used by the nested OthSrcExclRaceHorseLotteryJSon above. It has HP and business
                /// set-off columns but no OthSrcLossNoRaceHorseSetoff, so that key never appears
                /// under this head.
                /// </summary>
                public class IncCYLAOSJson
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 HPlossCurYrSetoff { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
            }

            /// <summary>
            /// Holds three current-year loss totals as bare Int64 values, each always serialized,
            /// with no per-head breakdown.
            /// </summary>
            public class TotalCurYrJSon
            {
                public Int64 TotHPlossCurYr { get; set; }
                public Int64 TotBusLoss { get; set; }
                public Int64 TotOthSrcLossNoRaceHorse { get; set; }
            }

            /// <summary>
            /// This and the six wrappers after it, through LTCGDTAARateJSon, each hold one IncCYLA
            /// of type IncCYLAJSon. Ignore applies to IncCYLA, not to the wrapper, so a non-null
            /// wrapper with a null IncCYLA serializes as {} instead of being dropped.
            /// </summary>
            public class STCG15PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCG30PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCGAppRateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCGDTAARateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCG10PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCG20PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCGDTAARateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            /// <summary>
            /// Outer namesake of the class nested in ScheduleCYLAJSon. Inside ScheduleCYLAJSon the
            /// nested declaration hides this one, but other code in ITRJSon that names
            /// OthSrcExclRaceHorseLotteryJSon gets this version with the five-column IncCYLAJSon
            /// row.
            /// </summary>
            public class OthSrcExclRaceHorseLotteryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class ProfitFrmRaceHorseJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class IncOSDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            /// <summary>
            /// Nothing here ties IncOfCurYrAfterSetOff to the other four columns. Setting
            /// IncOfCurYrUnderThatHead to 1000 and BusLossSetoff to 200 leaves
            /// IncOfCurYrAfterSetOff at 0 until a caller assigns it.
            /// </summary>
            public class IncCYLAJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 HPlossCurYrSetoff { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Totals across heads, stored apart from the rows; all three are emitted even when 0.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                public Int64 TotHPlossCurYrSetoff { get; set; }
                public Int64 TotBusLossSetoff { get; set; }
                public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
            }

            /// <summary>
            /// Balances after set-off, likewise stored independently of TotalLossSetOffJSon and the
            /// rows, so the two objects can disagree unless callers keep them consistent.
            /// </summary>
            public class LossRemAftSetOffJSon
            {
                public Int64 BalHPlossCurYrAftSetoff { get; set; }
                public Int64 BalBusLossAftSetoff { get; set; }
                public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
            }

            /// <summary>
            /// Its heads parallel ScheduleCYLAJSon's, but each points at a wrapper holding an
            /// IncBFLA row. OthSrcExclRaceHorse, ProfitFrmRaceHorse and IncOSDTAA resolve to the
            /// classes nested below, which use IncBFLAWithPreJSon, while the other heads use
            /// ITRJSon-level wrappers with IncBFLAJSon.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HP1JSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Busprofexclspecprof1JSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Profgainus115b2JSon ProfGainUs115B { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Speculationincome1JSon SpeculationIncome { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Specifiedbusincome1JSon SpecifiedBusIncome { get; set; }

                /// <summary>
                /// The type is spelled Stcg15per1Jso. Only the property name STCG15Per becomes the
                /// JSON key, so the type name does not affect the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg15per1Jso STCG15Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg30per1JSon STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgapprate1JSon STCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg10per1JSon LTCG10Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg20per1JSon LTCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                /// <summary>
                /// ProfitFrmRaceHorseJson (lower-case "son") is the nested class below. It is
                /// distinct from ITRJSon.ProfitFrmRaceHorseJSon because C# names are
                /// case-sensitive, and the same holds for IncOSDTAAJson and IncOSDTAAJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// The type name TotalbflosssetoffJSon differs in casing from the key
                /// TotalBFLossSetOff, which comes from the property.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A single Int64 outside any wrapper, always emitted. The class does not derive it
                /// from the head rows.
                /// </summary>
                public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }

                public class OthSrcExclRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                public class ProfitFrmRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                public class IncOSDTAAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// Compared with IncBFLAJSon, this row has no BFlossPrevYrUndSameHeadSetoff
                /// property, so the three heads that use it never emit that key.
                /// </summary>
                public class IncBFLAWithPreJSon
                {
                    public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                    public Int64 BFUnabsorbedDeprSetoff { get; set; }
                    public Int64 BFAllUs35Cl4Setoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
            }

            /// <summary>
            /// This and each wrapper below through Profitfrmracehorse1JSon hold one IncBFLA of type
            /// IncBFLAJSon. A wrapper whose IncBFLA is null serializes as {}.
            /// </summary>
            public class HP1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Busprofexclspecprof1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Profgainus115b2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Speculationincome1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Specifiedbusincome1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcg15per1Jso
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcg30per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgapprate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgdtaarate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg10per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg20per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcgdtaarate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Profitfrmracehorse1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// IncOfCurYrUndHeadFromCYLA is a plain stored value with no link to the IncCYLA rows.
            /// Copying a CYLA IncOfCurYrAfterSetOff of 700 into it is the caller's job, and it
            /// stays 0 otherwise.
            /// </summary>
            public class IncBFLAJSon
            {
                public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }
                public Int64 BFUnabsorbedDeprSetoff { get; set; }
                public Int64 BFAllUs35Cl4Setoff { get; set; }
                public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
            }

            /// <summary>
            /// The column TotAllUs35cl4Setoff uses lower-case "cl4", while the rows use
            /// BFAllUs35Cl4Setoff. Keys are written exactly as the property names, so the two
            /// casings both appear in the output.
            /// </summary>
            public class TotalbflosssetoffJSon
            {
                public Int64 TotBFLossSetoff { get; set; }
                public Int64 TotUnabsorbedDeprSetoff { get; set; }
                public Int64 TotAllUs35cl4Setoff { get; set; }
            }

            public partial class ScheduleCFLJson
            {
                /// <summary>
                /// Every year slot and summary below is optional and omitted while null, so only
                /// the slots a caller fills are written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                /// <summary>
                /// AdjTotBFLossInBFLA and the properties after it sit alongside the per-year slots.
                /// No code here derives them from the slots, so callers must keep them consistent
                /// with the yearly entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Its row type LosssummarydetailJSon is a different type from
                /// LossSummaryDetailJson nested in the next class, because C# names are
                /// case-sensitive. The nested one is reachable by its simple name only inside
                /// CurrentYearDistrUnitHolderJson.
                /// </summary>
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
                    /// Four Int64 columns, each written on every serialization and read as 0 when
                    /// absent.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        public Int64 TotalHPPTILossCF { get; set; }
                        public Int64 TotalSTCGPTILossCF { get; set; }
                        public Int64 TotalLTCGPTILossCF { get; set; }
                        public Int64 OthSrcLossRaceHorseCF { get; set; }
                    }
                }

                /// <summary>
                /// Both this wrapper and the 8th-year one share CarryFwdLossDetailSpcfBusJson as
                /// their detail type, so a change to that type alters both slots' JSON.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }
                public partial class LossCFFromPrev8thYearFromAYJson
                {
                    /// <summary>
                    /// LossCFFromPrev8thYearFromAYJson is declared partial, so further members can
                    /// be merged into it at compile time; this declaration only adds
                    /// CarryFwdLossDetail.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }
            }
        }
    }
}
