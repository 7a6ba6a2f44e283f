using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {

            public partial class IncCYLAJSon
            {
                // ################# Json Element start HPlossCurYrSetoff  #################################
                [JsonProperty(PropertyName = "HPlossCurYrSetoff")]
                public long HPlossCurYrSetoff { get; set; }
                // ################# Json Element Close HPlossCurYrSetoff  #################################

                // ################# Json Element start BusLossSetoff  #################################
                [JsonProperty(PropertyName = "BusLossSetoff")]
                public long BusLossSetoff { get; set; }
                // ################# Json Element Close BusLossSetoff  #################################

                // ################# Json Element start OthSrcLossNoRaceHorseSetoff  #################################
                [JsonProperty(PropertyName = "OthSrcLossNoRaceHorseSetoff")]
                public long OthSrcLossNoRaceHorseSetoff { get; set; }
                // ################# Json Element Close OthSrcLossNoRaceHorseSetoff  #################################

                // ################# Json Element start IncOfCurYrAfterSetOff  #################################
                [JsonProperty(PropertyName = "IncOfCurYrAfterSetOff")]
                public long IncOfCurYrAfterSetOff { get; set; }
                // ################# Json Element Close IncOfCurYrAfterSetOff  #################################
            }

            /// <summary>
            /// This holds totals across heads for current-year set-off. The members are plain longs
            /// and are always written, so a return with no set-off still shows three 0 values.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                // ################# Json Element start TotHPlossCurYrSetoff  #################################
                [JsonProperty(PropertyName = "TotHPlossCurYrSetoff")]
                public long TotHPlossCurYrSetoff { get; set; }
                // ################# Json Element Close TotHPlossCurYrSetoff  #################################

                // ################# Json Element start TotBusLossSetoff  #################################
                [JsonProperty(PropertyName = "TotBusLossSetoff")]
                public long TotBusLossSetoff { get; set; }
                // ################# Json Element Close TotBusLossSetoff  #################################

                // ################# Json Element start TotOthSrcLossNoRaceHorseSetoff  #################################
                [JsonProperty(PropertyName = "TotOthSrcLossNoRaceHorseSetoff")]
                public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                // ################# Json Element Close TotOthSrcLossNoRaceHorseSetoff  #################################
            }

            /// <summary>
            /// This holds the loss balances left after current-year set-off. Every amount is always
            /// written, and a value of 0 means nothing remains.
            /// </summary>
            public class LossRemAftSetOffJSon
            {
                // ################# Json Element start BalHPlossCurYrAftSetoff  #################################
                [JsonProperty(PropertyName = "BalHPlossCurYrAftSetoff")]
                public long BalHPlossCurYrAftSetoff { get; set; }
                // ################# Json Element Close BalHPlossCurYrAftSetoff  #################################

                // ################# Json Element start BalBusLossAftSetoff  #################################
                [JsonProperty(PropertyName = "BalBusLossAftSetoff")]
                public long BalBusLossAftSetoff { get; set; }
                // ################# Json Element Close BalBusLossAftSetoff  #################################

                // ################# Json Element start BalOthSrcLossNoRaceHorseAftSetoff  #################################
                [JsonProperty(PropertyName = "BalOthSrcLossNoRaceHorseAftSetoff")]
                public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                // ################# Json Element Close BalOthSrcLossNoRaceHorseAftSetoff  #################################
            }

            /// <summary>
            /// This is the brought-forward set-off schedule, with one member per income head. A
            /// null head is left out of the JSON. IncomeOfCurrYrAftCYLABFLA is a long, not an
            /// object, so it is always written, with 0 when it was not set.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                // ################# Json Element start HP  #################################
                [JsonProperty(PropertyName = "HP", NullValueHandling = NullValueHandling.Ignore)]
                public HP1JSon HP { get; set; }
                // ################# Json Element Close HP  #################################

                // ################# Json Element start BusProfExclSpecProf  #################################
                [JsonProperty(PropertyName = "BusProfExclSpecProf", NullValueHandling = NullValueHandling.Ignore)]
                public Busprofexclspecprof1JSon BusProfExclSpecProf { get; set; }
                // ################# Json Element Close BusProfExclSpecProf  #################################

                // ################# Json Element start ProfGainUs115B  #################################
                [JsonProperty(PropertyName = "ProfGainUs115B", NullValueHandling = NullValueHandling.Ignore)]
                public Profgainus115b2JSon ProfGainUs115B { get; set; }
                // ################# Json Element Close ProfGainUs115B  #################################

                // ################# Json Element start SpeculationIncome  #################################
                [JsonProperty(PropertyName = "SpeculationIncome", NullValueHandling = NullValueHandling.Ignore)]
                public Speculationincome1JSon SpeculationIncome { get; set; }
                // ################# Json Element Close SpeculationIncome  #################################

                // ################# Json Element start SpecifiedBusIncome  #################################
                [JsonProperty(PropertyName = "SpecifiedBusIncome", NullValueHandling = NullValueHandling.Ignore)]
                public Specifiedbusincome1JSon SpecifiedBusIncome { get; set; }
                // ################# Json Element Close SpecifiedBusIncome  #################################

                // ################# Json Element start STCG15Per  #################################
                [JsonProperty(PropertyName = "STCG15Per", NullValueHandling = NullValueHandling.Ignore)]
                public Stcg15per1Jso STCG15Per { get; set; }
                // ################# Json Element Close STCG15Per  #################################

                // ################# Json Element start STCG30Per  #################################
                [JsonProperty(PropertyName = "STCG30Per", NullValueHandling = NullValueHandling.Ignore)]
                public Stcg30per1JSon STCG30Per { get; set; }
                // ################# Json Element Close STCG30Per  #################################

                // ################# Json Element start STCGAppRate  #################################
                [JsonProperty(PropertyName = "STCGAppRate", NullValueHandling = NullValueHandling.Ignore)]
                public Stcgapprate1JSon STCGAppRate { get; set; }
                // ################# Json Element Close STCGAppRate  #################################

                // ################# Json Element start STCGDTAARate  #################################
                [JsonProperty(PropertyName = "STCGDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }
                // ################# Json Element Close STCGDTAARate  #################################

                // ################# Json Element start LTCG10Per  #################################
                [JsonProperty(PropertyName = "LTCG10Per", NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg10per1JSon LTCG10Per { get; set; }
                // ################# Json Element Close LTCG10Per  #################################

                // ################# Json Element start LTCG20Per  #################################
                [JsonProperty(PropertyName = "LTCG20Per", NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg20per1JSon LTCG20Per { get; set; }
                // ################# Json Element Close LTCG20Per  #################################

                // ################# Json Element start LTCGDTAARate  #################################
                [JsonProperty(PropertyName = "LTCGDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }
                // ################# Json Element Close LTCGDTAARate  #################################

                // ################# Json Element start OthSrcExclRaceHorse  #################################
                [JsonProperty(PropertyName = "OthSrcExclRaceHorse", NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                // ################# Json Element Close OthSrcExclRaceHorse  #################################

                // ################# Json Element start ProfitFrmRaceHorse  #################################
                [JsonProperty(PropertyName = "ProfitFrmRaceHorse", NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                // ################# Json Element Close ProfitFrmRaceHorse  #################################

                // ################# Json Element start IncOSDTAA  #################################
                [JsonProperty(PropertyName = "IncOSDTAA", NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }
                // ################# Json Element Close IncOSDTAA  #################################

                // ################# Json Element start TotalBFLossSetOff  #################################
                [JsonProperty(PropertyName = "TotalBFLossSetOff", NullValueHandling = NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }
                // ################# Json Element Close TotalBFLossSetOff  #################################

                // ################# Json Element start IncomeOfCurrYrAftCYLABFLA  #################################
                [JsonProperty(PropertyName = "IncomeOfCurrYrAftCYLABFLA")]
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }
                // ################# Json Element Close IncomeOfCurrYrAftCYLABFLA  #################################

                public class OthSrcExclRaceHorseJson
                {
                    // ################# Json Element start IncBFLA  #################################
                    [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }
                // ################# Json Element Close IncBFLA  #################################

                public class ProfitFrmRaceHorseJson
                {
                    // ################# Json Element start IncBFLA  #################################
                    [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }
                // ################# Json Element Close IncBFLA  #################################

                public class IncOSDTAAJson
                {
                    // ################# Json Element start IncBFLA  #################################
                    [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }
                // ################# Json Element Close IncBFLA  #################################

                public class IncBFLAWithPreJSon
                {
                    // ################# Json Element start IncOfCurYrUndHeadFromCYLA  #################################
                    [JsonProperty(PropertyName = "IncOfCurYrUndHeadFromCYLA")]
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    // ################# Json Element Close IncOfCurYrUndHeadFromCYLA  #################################

                    // ################# Json Element start BFUnabsorbedDeprSetoff  #################################
                    [JsonProperty(PropertyName = "BFUnabsorbedDeprSetoff")]
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    // ################# Json Element Close BFUnabsorbedDeprSetoff  #################################

                    // ################# Json Element start BFAllUs35Cl4Setoff  #################################
                    [JsonProperty(PropertyName = "BFAllUs35Cl4Setoff")]
                    public long BFAllUs35Cl4Setoff { get; set; }
                    // ################# Json Element Close BFAllUs35Cl4Setoff  #################################

                    // ################# Json Element start IncOfCurYrAfterSetOffBFLosses  #################################
                    [JsonProperty(PropertyName = "IncOfCurYrAfterSetOffBFLosses")]
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    // ################# Json Element Close IncOfCurYrAfterSetOffBFLosses  #################################
                }
            }

            /// <summary>
            /// This is a single-member wrapper. When IncBFLA is null it is written as {}, not left
            /// out.
            /// </summary>
            public class HP1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This has the same wrapper shape as HP1JSon: a null IncBFLA leaves an empty object.
            /// </summary>
            public class Busprofexclspecprof1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Profgainus115b2JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Speculationincome1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Specifiedbusincome1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. The type name Stcg15per1Jso is referenced as it
            /// stands by ScheduleBFLAJSon.STCG15Per.
            /// </summary>
            public class Stcg15per1Jso
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Stcg30per1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Stcgapprate1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Stcgdtaarate1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Ltcg10per1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Ltcg20per1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon. A null IncBFLA gives {}.
            /// </summary>
            public class Ltcgdtaarate1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This is a wrapper over IncBFLAJSon with the same shape as the other per-head
            /// wrappers.
            /// </summary>
            public class Profitfrmracehorse1JSon
            {
                // ################# Json Element start IncBFLA  #################################
                [JsonProperty(PropertyName = "IncBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
                // ################# Json Element Close IncBFLA  #################################
            }

            /// <summary>
            /// This holds the per-head set-off amounts. All members are longs with no ignore rule,
            /// so when IncBFLA is present every amount is written, and an unset amount appears as
            /// 0. The heads within ScheduleBFLAJSon that use IncBFLAWithPreJSon have no
            /// BFlossPrevYrUndSameHeadSetoff member at all.
            /// </summary>
            public class IncBFLAJSon
            {
                // ################# Json Element start IncOfCurYrUndHeadFromCYLA  #################################
                [JsonProperty(PropertyName = "IncOfCurYrUndHeadFromCYLA")]
                public long IncOfCurYrUndHeadFromCYLA { get; set; }
                // ################# Json Element Close IncOfCurYrUndHeadFromCYLA  #################################

                // ################# Json Element start BFlossPrevYrUndSameHeadSetoff  #################################
                [JsonProperty(PropertyName = "BFlossPrevYrUndSameHeadSetoff")]
                public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                // ################# Json Element Close BFlossPrevYrUndSameHeadSetoff  #################################

                // ################# Json Element start BFUnabsorbedDeprSetoff  #################################
                [JsonProperty(PropertyName = "BFUnabsorbedDeprSetoff")]
                public long BFUnabsorbedDeprSetoff { get; set; }
                // ################# Json Element Close BFUnabsorbedDeprSetoff  #################################

                // ################# Json Element start BFAllUs35Cl4Setoff  #################################
                [JsonProperty(PropertyName = "BFAllUs35Cl4Setoff")]
                public long BFAllUs35Cl4Setoff { get; set; }
                // ################# Json Element Close BFAllUs35Cl4Setoff  #################################

                // ################# Json Element start IncOfCurYrAfterSetOffBFLosses  #################################
                [JsonProperty(PropertyName = "IncOfCurYrAfterSetOffBFLosses")]
                public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                // ################# Json Element Close IncOfCurYrAfterSetOffBFLosses  #################################
            }

            /// <summary>
            /// This holds the totals of brought-forward set-off. It is written only when
            /// ScheduleBFLAJSon.TotalBFLossSetOff is non-null, and when it is written all three
            /// totals appear, even if they are 0.
            /// </summary>
            public class TotalbflosssetoffJSon
            {
                // ################# Json Element start TotBFLossSetoff  #################################
                [JsonProperty(PropertyName = "TotBFLossSetoff")]
                public long TotBFLossSetoff { get; set; }
                // ################# Json Element Close TotBFLossSetoff  #################################

                // ################# Json Element start TotUnabsorbedDeprSetoff  #################################
                [JsonProperty(PropertyName = "TotUnabsorbedDeprSetoff")]
                public long TotUnabsorbedDeprSetoff { get; set; }
                // ################# Json Element Close TotUnabsorbedDeprSetoff  #################################

                // ################# Json Element start TotAllUs35cl4Setoff  #################################
                [JsonProperty(PropertyName = "TotAllUs35cl4Setoff")]
                public long TotAllUs35cl4Setoff { get; set; }
                // ################# Json Element Close TotAllUs35cl4Setoff  #################################
            }

            /// <summary>
            /// This is the carried-forward loss schedule, with one member per year from the 9th
            /// earlier year up to the current year. Each year member is dropped from the JSON when
            /// it is null. The amount of detail allowed differs by year: the 9th to 7th years take
            /// only the specified-business amount, the 6th to 3rd years take the set without
            /// LossFrmSpecBusCF, life-insurance and race-horse amounts, and the later years take
            /// the full set.
            /// </summary>
            public class ScheduleCFLJson
            {
                // ################# Json Element start LossCFFromPrev9thYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev9thYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev9thYearFromAY  #################################

                // ################# Json Element start LossCFFromPrev8thYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev8thYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev8thYearFromAY  #################################

                // ################# Json Element start LossCFFromPrev7thYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev7thYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev7thYearFromAY  #################################

                // ################# Json Element start LossCFFromPrev6thYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev6thYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev6thYearFromAY  #################################

                // ################# Json Element start LossCFFromPrev5thYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev5thYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev5thYearFromAY  #################################

                // ################# Json Element start LossCFFromPrev4thYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev4thYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev4thYearFromAY  #################################

                // ################# Json Element start LossCFFromPrev3rdYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev3rdYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev3rdYearFromAY  #################################

                // ################# Json Element start LossCFFromPrev2ndYearFromAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrev2ndYearFromAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                // ################# Json Element Close LossCFFromPrev2ndYearFromAY  #################################

                // ################# Json Element start LossCFFromPrevYrToAY  #################################
                [JsonProperty(PropertyName = "LossCFFromPrevYrToAY", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                // ################# Json Element Close LossCFFromPrevYrToAY  #################################

                // ################# Json Element start LossCFCurrentAssmntYear  #################################
                [JsonProperty(PropertyName = "LossCFCurrentAssmntYear", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                // ################# Json Element Close LossCFCurrentAssmntYear  #################################

                // ################# Json Element start LossCFCurrentAssmntYear2021  #################################
                [JsonProperty(PropertyName = "LossCFCurrentAssmntYear2021", NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                // ################# Json Element Close LossCFCurrentAssmntYear2021  #################################

                // ################# Json Element start TotalOfBFLossesEarlierYrs  #################################
                [JsonProperty(PropertyName = "TotalOfBFLossesEarlierYrs", NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                // ################# Json Element Close TotalOfBFLossesEarlierYrs  #################################

                // ################# Json Element start AdjTotBFLossInBFLA  #################################
                [JsonProperty(PropertyName = "AdjTotBFLossInBFLA", NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                // ################# Json Element Close AdjTotBFLossInBFLA  #################################

                // ################# Json Element start CurrentAYloss  #################################
                [JsonProperty(PropertyName = "CurrentAYloss", NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }
                // ################# Json Element Close CurrentAYloss  #################################

                // ################# Json Element start CurrentYearDistrUnitHolder  #################################
                [JsonProperty(PropertyName = "CurrentYearDistrUnitHolder", NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                // ################# Json Element Close CurrentYearDistrUnitHolder  #################################

                // ################# Json Element start CurrentYearLossCF  #################################
                [JsonProperty(PropertyName = "CurrentYearLossCF", NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                // ################# Json Element Close CurrentYearLossCF  #################################

                // ################# Json Element start TotalLossCFSummary  #################################
                [JsonProperty(PropertyName = "TotalLossCFSummary", NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                // ################# Json Element Close TotalLossCFSummary  #################################

                public class CurrentYearLossCFJson
                {
                    // ################# Json Element start LossSummaryDetail  #################################
                    [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // ################# Json Element Close LossSummaryDetail  #################################

                public class CurrentYearDistrUnitHolderJson
                {
                    // ################# Json Element start LossSummaryDetail  #################################
                    [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }


                    /// <summary>
                    /// This is nested inside CurrentYearDistrUnitHolderJson, so it is a different
                    /// type from the LosssummarydetailJSon used by the other summary rows. It has
                    /// only four amounts, and they are always written, with 0 when not set.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        // ################# Json Element start TotalHPPTILossCF  #################################
                        [JsonProperty(PropertyName = "TotalHPPTILossCF")]
                        public long TotalHPPTILossCF { get; set; }
                        // ################# Json Element Close TotalHPPTILossCF  #################################

                        // ################# Json Element start TotalSTCGPTILossCF  #################################
                        [JsonProperty(PropertyName = "TotalSTCGPTILossCF")]
                        public long TotalSTCGPTILossCF { get; set; }
                        // ################# Json Element Close TotalSTCGPTILossCF  #################################

                        // ################# Json Element start TotalLTCGPTILossCF  #################################
                        [JsonProperty(PropertyName = "TotalLTCGPTILossCF")]
                        public long TotalLTCGPTILossCF { get; set; }
                        // ################# Json Element Close TotalLTCGPTILossCF  #################################

                        // ################# Json Element start OthSrcLossRaceHorseCF  #################################
                        [JsonProperty(PropertyName = "OthSrcLossRaceHorseCF")]
                        public long OthSrcLossRaceHorseCF { get; set; }
                        // ################# Json Element Close OthSrcLossRaceHorseCF  #################################
                    }
                }
                // ################# Json Element close LossSummaryDetailJson  #################################

                public class LossCFFromPrev9thYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrev8thYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrev7thYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrev6thYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrev5thYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrev4thYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrev3rdYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrev2ndYearFromAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFFromPrevYrToAYJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFCurrentAssmntYearJson
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class LossCFCurrentAssmntYear2021Json
                {
                    // ################# Json Element start CarryFwdLossDetail  #################################
                    [JsonProperty(PropertyName = "CarryFwdLossDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                // ################# Json Element Close CarryFwdLossDetail  #################################

                public class CarryFwdLossWithoutSpecBusOSJson
                {
                    // ################# Json Element start DateOfFiling  #################################
                    [JsonProperty(PropertyName = "DateOfFiling")]
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name, "ShouldSerialize" followed by
                    /// the property name, and asks it before writing DateOfFiling. Renaming either
                    /// the property or the method breaks the link without any error, and the date
                    /// would then always be written, including as null or "".
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        // A null or empty date removes the DateOfFiling key from the JSON entirely
                        // rather than writing null or "". A string of only spaces is not empty, so
                        // it is still written as it stands.
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }

                    // ################# Json Element End DateOfFiling  #################################

                    // ################# Json Element start TotalHPPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalHPPTILossCF")]
                    public long TotalHPPTILossCF { get; set; }
                    // ################# Json Element Close TotalHPPTILossCF  #################################

                    // ################# Json Element start BroughtFrwrdBusLoss  #################################
                    [JsonProperty(PropertyName = "BroughtFrwrdBusLoss")]
                    public long BroughtFrwrdBusLoss { get; set; }
                    // ################# Json Element Close BroughtFrwrdBusLoss  #################################

                    // ################# Json Element start AmtAdjAccOptTaxUs115BAA_115BA  #################################
                    [JsonProperty(PropertyName = "AmtAdjAccOptTaxUs115BAA_115BA")]
                    public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    // ################# Json Element Close AmtAdjAccOptTaxUs115BAA_115BA  #################################

                    // ################# Json Element start BroughtFrwdBusLossSetOffDrYr  #################################
                    [JsonProperty(PropertyName = "BroughtFrwdBusLossSetOffDrYr")]
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    // ################# Json Element Close BroughtFrwdBusLossSetOffDrYr  #################################

                    // ################# Json Element start LossFrmSpecifiedBusCF  #################################
                    [JsonProperty(PropertyName = "LossFrmSpecifiedBusCF")]
                    public long LossFrmSpecifiedBusCF { get; set; }
                    // ################# Json Element Close LossFrmSpecifiedBusCF  #################################

                    // ################# Json Element start TotalSTCGPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalSTCGPTILossCF")]
                    public long TotalSTCGPTILossCF { get; set; }
                    // ################# Json Element Close TotalSTCGPTILossCF  #################################

                    // ################# Json Element start TotalLTCGPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalLTCGPTILossCF")]
                    public long TotalLTCGPTILossCF { get; set; }
                    // ################# Json Element Close TotalLTCGPTILossCF  #################################
                }

                /// <summary>
                /// This detail shape holds only the filing date and LossFrmSpecifiedBusCF. It is
                /// the type used by the 9th, 8th and 7th earlier-year entries of ScheduleCFLJson,
                /// so those years can never carry the other loss amounts. Changing this class
                /// changes all three of those years together.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    // ################# Json Element start DateOfFiling  #################################
                    [JsonProperty(PropertyName = "DateOfFiling")]
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// This follows the same ShouldSerialize naming rule as the other carry-forward
                    /// detail classes. The method name must stay in step with the DateOfFiling
                    /// property, or the empty-date check is no longer applied.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        // For null or "" the key is left out. Any other value, even whitespace, is
                        // written unchanged, because no format check is made here.
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    // ################# Json Element End  DateOfFiling #################################


                    // ################# Json Element start LossFrmSpecifiedBusCF  #################################
                    [JsonProperty(PropertyName = "LossFrmSpecifiedBusCF")]
                    public long LossFrmSpecifiedBusCF { get; set; }
                    // ################# Json Element Close LossFrmSpecifiedBusCF  #################################
                }

                /// <summary>
                /// This is the widest carry-forward detail shape. It is used by the 2nd-previous,
                /// previous and both current-year entries of ScheduleCFLJson. Every long is written
                /// even when it is 0, so an existing entry always lists all of its amounts, and
                /// only DateOfFiling can be dropped.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    // ################# Json Element start DateOfFiling  #################################
                    [JsonProperty(PropertyName = "DateOfFiling")]
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this by naming convention when writing DateOfFiling,
                    /// and returning false drops the key. This is the only per-member condition in
                    /// the class: every long member below is always written, so an amount of zero
                    /// appears as 0.
                    /// </summary>
                    public  bool ShouldSerializeDateOfFiling()
                    {
                        // Only a null or empty DateOfFiling is suppressed. For example, "" gives
                        // no DateOfFiling key, while " " gives "DateOfFiling": " ".
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    // ################# Json Element End  DateOfFiling #################################

                    // ################# Json Element start TotalHPPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalHPPTILossCF")]
                    public long TotalHPPTILossCF { get; set; }
                    // ################# Json Element Close TotalHPPTILossCF  #################################

                    // ################# Json Element start BroughtFrwrdBusLoss  #################################
                    [JsonProperty(PropertyName = "BroughtFrwrdBusLoss")]
                    public long BroughtFrwrdBusLoss { get; set; }
                    // ################# Json Element Close BroughtFrwrdBusLoss  #################################

                    // ################# Json Element start AmtAdjAccOptTaxUs115BAA_115BA  #################################
                    [JsonProperty(PropertyName = "AmtAdjAccOptTaxUs115BAA_115BA")]
                    public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    // ################# Json Element Close AmtAdjAccOptTaxUs115BAA_115BA  #################################

                    // ################# Json Element start BroughtFrwdBusLossSetOffDrYr  #################################
                    [JsonProperty(PropertyName = "BroughtFrwdBusLossSetOffDrYr")]
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    // ################# Json Element Close BroughtFrwdBusLossSetOffDrYr  #################################

                    // ################# Json Element start LossFrmSpecBusCF  #################################
                    [JsonProperty(PropertyName = "LossFrmSpecBusCF")]
                    public long LossFrmSpecBusCF { get; set; }
                    // ################# Json Element Close LossFrmSpecBusCF  #################################

                    // ################# Json Element start LossFrmSpecifiedBusCF  #################################
                    [JsonProperty(PropertyName = "LossFrmSpecifiedBusCF")]
                    public long LossFrmSpecifiedBusCF { get; set; }
                    // ################# Json Element Close LossFrmSpecifiedBusCF  #################################

                    // ################# Json Element start LossFrmLifeInsBusUs115B  #################################
                    [JsonProperty(PropertyName = "LossFrmLifeInsBusUs115B")]
                    public long LossFrmLifeInsBusUs115B { get; set; }
                    // ################# Json Element Close LossFrmLifeInsBusUs115B  #################################

                    // ################# Json Element start TotalSTCGPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalSTCGPTILossCF")]
                    public long TotalSTCGPTILossCF { get; set; }
                    // ################# Json Element Close TotalSTCGPTILossCF  #################################

                    // ################# Json Element start TotalLTCGPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalLTCGPTILossCF")]
                    public long TotalLTCGPTILossCF { get; set; }
                    // ################# Json Element Close TotalLTCGPTILossCF  #################################

                    // ################# Json Element start OthSrcLossRaceHorseCF  #################################
                    [JsonProperty(PropertyName = "OthSrcLossRaceHorseCF")]
                    public long OthSrcLossRaceHorseCF { get; set; }
                    // ################# Json Element Close OthSrcLossRaceHorseCF  #################################
                }

                /// <summary>
                /// This wraps the common LosssummarydetailJSon. When LossSummaryDetail is null, the
                /// wrapper is written as an empty JSON object, not omitted. Only the parent
                /// schedule can drop the wrapper, by being null itself.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {
                    // ################# Json Element start LossSummaryDetail  #################################
                    [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // ################# Json Element Close LossSummaryDetail  #################################

                public class AdjTotBFLossInBFLAJson
                {
                    // ################# Json Element start LossSummaryDetail  #################################
                    [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // ################# Json Element Close LossSummaryDetail  #################################

                public class TotalLossCFSummaryJson
                {
                    // ################# Json Element start LossSummaryDetail  #################################
                    [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                // ################# Json Element Close LossSummaryDetail  #################################

                public class LosssummarydetailJSon
                {
                    // ################# Json Element start TotalHPPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalHPPTILossCF")]
                    public long TotalHPPTILossCF { get; set; }
                    // ################# Json Element Close TotalHPPTILossCF  #################################

                    // ################# Json Element start BroughtFrwdBusLossSetOffDrYr  #################################
                    [JsonProperty(PropertyName = "BroughtFrwdBusLossSetOffDrYr")]
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    // ################# Json Element Close BroughtFrwdBusLossSetOffDrYr  #################################

                    // ################# Json Element start LossFrmSpecBusCF  #################################
                    [JsonProperty(PropertyName = "LossFrmSpecBusCF")]
                    public long LossFrmSpecBusCF { get; set; }
                    // ################# Json Element Close LossFrmSpecBusCF  #################################

                    // ################# Json Element start LossFrmSpecifiedBusCF  #################################
                    [JsonProperty(PropertyName = "LossFrmSpecifiedBusCF")]
                    public long LossFrmSpecifiedBusCF { get; set; }
                    // ################# Json Element Close LossFrmSpecifiedBusCF  #################################

                    // ################# Json Element start LossFrmLifeInsBusUs115B  #################################
                    [JsonProperty(PropertyName = "LossFrmLifeInsBusUs115B")]
                    public long LossFrmLifeInsBusUs115B { get; set; }
                    // ################# Json Element Close LossFrmLifeInsBusUs115B  #################################

                    // ################# Json Element start TotalSTCGPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalSTCGPTILossCF")]
                    public long TotalSTCGPTILossCF { get; set; }
                    // ################# Json Element Close TotalSTCGPTILossCF  #################################

                    // ################# Json Element start TotalLTCGPTILossCF  #################################
                    [JsonProperty(PropertyName = "TotalLTCGPTILossCF")]
                    public long TotalLTCGPTILossCF { get; set; }
                    // ################# Json Element Close TotalLTCGPTILossCF  #################################

                    // ################# Json Element start OthSrcLossRaceHorseCF  #################################
                    [JsonProperty(PropertyName = "OthSrcLossRaceHorseCF")]
                    public long OthSrcLossRaceHorseCF { get; set; }
                    // ################# Json Element Close OthSrcLossRaceHorseCF  #################################
                }

                /// <summary>
                /// This is the current-year loss row. It has the same shape and the same null rule
                /// as the other summary wrappers in ScheduleCFLJson.
                /// </summary>
                public class CurrentAYlossJson
                {
                    // ################# Json Element start LossSummaryDetail  #################################
                    [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }

            /// <summary>
            /// This is a wrapper whose detail type has four amounts. A null detail gives an empty
            /// object.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {
                // ################# Json Element start LossSummaryDetail  #################################
                [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }
            }
            // ################# Json Element Close LossSummaryDetail  #################################

            public class Losssummarydetail1JSon
            {
                // ################# Json Element start TotalHPPTILossCF  #################################
                [JsonProperty(PropertyName = "TotalHPPTILossCF")]
                public long TotalHPPTILossCF { get; set; }
                // ################# Json Element Close TotalHPPTILossCF  #################################

                // ################# Json Element start TotalSTCGPTILossCF  #################################
                [JsonProperty(PropertyName = "TotalSTCGPTILossCF")]
                public long TotalSTCGPTILossCF { get; set; }
                // ################# Json Element Close TotalSTCGPTILossCF  #################################

                // ################# Json Element start TotalLTCGPTILossCF  #################################
                [JsonProperty(PropertyName = "TotalLTCGPTILossCF")]
                public long TotalLTCGPTILossCF { get; set; }
                // ################# Json Element Close TotalLTCGPTILossCF  #################################

                // ################# Json Element start OthSrcLossRaceHorseCF  #################################
                [JsonProperty(PropertyName = "OthSrcLossRaceHorseCF")]
                public long OthSrcLossRaceHorseCF { get; set; }
                // ################# Json Element Close OthSrcLossRaceHorseCF  #################################
            }

            /// <summary>
            /// This is a wrapper over Losssummarydetail2JSon. A null detail gives {}.
            /// </summary>
            public class BalanceAvlTotalOfEarlierYrJSon
            {
                // ################# Json Element start LossSummaryDetail  #################################
                [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail2JSon LossSummaryDetail { get; set; }
            }
            // ################# Json Element Close LossSummaryDetail  #################################

            public class Losssummarydetail2JSon
            {
                // ################# Json Element start TotalHPPTILossCF  #################################
                [JsonProperty(PropertyName = "TotalHPPTILossCF")]
                public long TotalHPPTILossCF { get; set; }
                // ################# Json Element Close TotalHPPTILossCF  #################################

                // ################# Json Element start BroughtFrwdBusLossSetOffDrYr  #################################
                [JsonProperty(PropertyName = "BroughtFrwdBusLossSetOffDrYr")]
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                // ################# Json Element Close BroughtFrwdBusLossSetOffDrYr  #################################

                // ################# Json Element start LossFrmSpecBusCF  #################################
                [JsonProperty(PropertyName = "LossFrmSpecBusCF")]
                public long LossFrmSpecBusCF { get; set; }
                // ################# Json Element Close LossFrmSpecBusCF  #################################

                // ################# Json Element start LossFrmSpecifiedBusCF  #################################
                [JsonProperty(PropertyName = "LossFrmSpecifiedBusCF")]
                public long LossFrmSpecifiedBusCF { get; set; }
                // ################# Json Element Close LossFrmSpecifiedBusCF  #################################

                // ################# Json Element start LossFrmLifeInsBusUs115B  #################################
                [JsonProperty(PropertyName = "LossFrmLifeInsBusUs115B")]
                public long LossFrmLifeInsBusUs115B { get; set; }
                // ################# Json Element Close LossFrmLifeInsBusUs115B  #################################

                // ################# Json Element start TotalSTCGPTILossCF  #################################
                [JsonProperty(PropertyName = "TotalSTCGPTILossCF")]
                public long TotalSTCGPTILossCF { get; set; }
                // ################# Json Element Close TotalSTCGPTILossCF  #################################

                // ################# Json Element start TotalLTCGPTILossCF  #################################
                [JsonProperty(PropertyName = "TotalLTCGPTILossCF")]
                public long TotalLTCGPTILossCF { get; set; }
                // ################# Json Element Close TotalLTCGPTILossCF  #################################

                // ################# Json Element start OthSrcLossRaceHorseCF  #################################
                [JsonProperty(PropertyName = "OthSrcLossRaceHorseCF")]
                public long OthSrcLossRaceHorseCF { get; set; }
                // ################# Json Element Close OthSrcLossRaceHorseCF  #################################
            }

            /// <summary>
            /// This is a wrapper over Losssummarydetail3JSon, which carries only two amounts, both
            /// always written.
            /// </summary>
            public class AdjTotBFLossInBFLAJSon
            {
                // ################# Json Element start LossSummaryDetail  #################################
                [JsonProperty(PropertyName = "LossSummaryDetail", NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }
            }
            // ################# Json Element Close LossSummaryDetail  #################################

            public partial class Losssummarydetail3JSon
            {
                // ################# Json Element start TotalHPPTILossCF  #################################
                [JsonProperty(PropertyName = "TotalHPPTILossCF")]
                public long TotalHPPTILossCF { get; set; }
                // ################# Json Element Close TotalHPPTILossCF  #################################

                // ################# Json Element start BroughtFrwdBusLossSetOffDrYr  #################################
                [JsonProperty(PropertyName = "BroughtFrwdBusLossSetOffDrYr")]
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                // ################# Json Element Close BroughtFrwdBusLossSetOffDrYr  #################################
            }
        }
    }
}
