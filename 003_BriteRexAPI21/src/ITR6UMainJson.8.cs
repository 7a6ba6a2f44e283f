/*
 * Declares nested Newtonsoft.Json data classes for ScheduleCYLAJSon, ScheduleBFLAJSon and
 * ScheduleCFLJson; none of them computes or validates anything, so whatever fills them must supply
 * consistent figures. Each schedule holds one optional wrapper object per head, each wrapper holds
 * one row, and each row holds Int64 amounts, with total and balance rows beside them. A null
 * wrapper or row is left out of the output by NullValueHandling.Ignore. DateOfFiling is left out
 * when it is null or empty, through Newtonsoft's ShouldSerialize method-name convention.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCYLAJSon
            {
                public partial class IncCYLAHPJson
                {
                    /// <summary>
                    /// IncCYLAHPJson is partial, so these two amounts are added to the members
                    /// declared in its other parts, and all the parts serialize as a single JSON
                    /// object.
                    /// </summary>
                    public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// This class is nested inside ScheduleCYLAJSon, so code inside ScheduleCYLAJSon
                /// that uses this name gets this class, not the ITRJSon-level class of the same
                /// name. Its row is IncCYLAOSJson, which has four amounts and no
                /// OthSrcLossNoRaceHorseSetoff.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null IncCYLA is omitted from the JSON
                    /// instead of being written as null. Every reference property below that
                    /// carries the same attribute behaves the same way.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Int64 cannot be null, so when deserialized input lacks one of these keys, that
                /// property keeps its default of 0.
                /// </summary>
                public class IncCYLAOSJson
                {

                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 HPlossCurYrSetoff { get; set; }
                    /// <summary>
                    /// The extra spaces before the accessor block do not change anything; the JSON
                    /// key is still the property name as written.
                    /// </summary>
                    public Int64 BusLossSetoff   { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
            }
            /// <summary>
            /// These three totals are plain stored values with no link to any row. Nothing here
            /// adds up the per-head rows, so the caller must set them.
            /// </summary>
            public class TotalCurYrJSon
            {
                public Int64 TotHPlossCurYr  { get; set; }
                 public Int64 TotBusLoss { get; set; }
                 public Int64 TotOthSrcLossNoRaceHorse { get; set; }
            }
            /// <summary>
            /// STCG15PerJSon and the nine wrappers after it down to IncOSDTAAJSon differ only in
            /// name. Each holds one optional IncCYLAJSon row, so a new head can copy this shape.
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
            /// This class has the same name as the one nested in ScheduleCYLAJSon but a different
            /// row. Its IncCYLA is an IncCYLAJSon with five amounts, including
            /// OthSrcLossNoRaceHorseSetoff. Code outside ScheduleCYLAJSon that names
            /// OthSrcExclRaceHorseLotteryJSon gets this version.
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
            /// This shared row is used by all ten ITRJSon-level wrappers before it. Changing a
            /// field here changes the JSON of every one of those heads at once.
            /// </summary>
            public class IncCYLAJSon

            {

                /// <summary>
                /// These properties have no attributes, so each is written under its C# name. With
                /// Newtonsoft's default settings an unset amount is still written as 0, not
                /// omitted.
                /// </summary>
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 HPlossCurYrSetoff { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }
            }
            /// <summary>
            /// TotalLossSetOffJSon and LossRemAftSetOffJSon are independent rows of three amounts
            /// each; no code here derives the balances from the set-off totals.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                public Int64 TotHPlossCurYrSetoff { get; set; }
                public Int64 TotBusLossSetoff { get; set; }
                public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
            }
            public class LossRemAftSetOffJSon
            {
                public Int64 BalHPlossCurYrAftSetoff { get; set; }
                public Int64 BalBusLossAftSetoff { get; set; }
                public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
            }
            /// <summary>
            /// The properties here point to classes in two scopes. Most are written fully qualified
            /// as ITR6UMainJson.ITRJSon types whose rows are IncBFLAJSon, while three use classes
            /// nested below.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                /// <summary>
                /// HP1JSon is the ITRJSon-level wrapper, so HP's row is the five-amount
                /// IncBFLAJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HP1JSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Busprofexclspecprof1JSon BusProfExclSpecProf { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Profgainus115b2JSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Speculationincome1JSon SpeculationIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Specifiedbusincome1JSon SpecifiedBusIncome { get; set; }
                /// <summary>
                /// The type name Stcg15per1Jso must match its declaration exactly, so renaming that
                /// class means changing this property's type too.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Stcg15per1Jso STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Stcg30per1JSon STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Stcgapprate1JSon STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Stcgdtaarate1JSon STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Ltcg10per1JSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Ltcg20per1JSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.Ltcgdtaarate1JSon LTCGDTAARate { get; set; }
                /// <summary>
                /// OthSrcExclRaceHorseJson, ProfitFrmRaceHorseJson and IncOSDTAAJson are nested in
                /// ScheduleBFLAJSon, and that nested scope wins over any ITRJSon-level names. Their
                /// rows are IncBFLAWithPreJSon, which has no BFlossPrevYrUndSameHeadSetoff.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }
                /// <summary>
                /// IncOSDTAAJson here and ITRJSon.IncOSDTAAJSon differ only in letter case. C#
                /// treats them as separate types, so this property holds an IncBFLA row, not an
                /// IncCYLA row.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }
                /// <summary>
                /// The totals row uses the ITRJSon-level TotalbflosssetoffJSon. Like the other
                /// wrappers, it is dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6UMainJson.ITRJSon.TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }

                /// <summary>
                /// This plain Int64 has no attribute, so under default settings it is written even
                /// when it is 0, unlike the wrappers above, which are skipped when null.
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
                /// This row has four amounts, one fewer than IncBFLAJSon, so JSON for these three
                /// heads never contains a BFlossPrevYrUndSameHeadSetoff key.
                /// </summary>
                public class IncBFLAWithPreJSon
                {
                    /// <summary>
                    /// Irregular spacing and indentation in these declarations has no effect on
                    /// serialization.
                    /// </summary>
                    public Int64 IncOfCurYrUndHeadFromCYLA   { get; set; }
                       public Int64 BFUnabsorbedDeprSetoff { get; set; }
                       public Int64 BFAllUs35Cl4Setoff { get; set; }
                       public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                }

            }
            /// <summary>
            /// HP1JSon and every other wrapper from here through Profitfrmracehorse1JSon wraps one
            /// optional IncBFLAJSon row and nothing else.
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
            /// <summary>
            /// This class name ends in "Jso" rather than "JSon", and ScheduleBFLAJSon.STCG15Per
            /// refers to it by that exact name.
            /// </summary>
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
            /// This row has five amounts. Compared with IncBFLAWithPreJSon, it adds
            /// BFlossPrevYrUndSameHeadSetoff, and that key appears in every head that uses this
            /// row.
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
            /// These are three stored totals, separate from the rows; nothing here adds up the
            /// per-head IncBFLAJSon amounts into them.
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
                /// Each year slot has its own class wrapping a CarryFwdLossDetail, and the detail
                /// shape depends on the slot. The ninth to seventh slots use
                /// CarryFwdLossDetailSpcfBusJson, and the sixth to third use
                /// CarryFwdLossWithoutSpecBusOSJson. The second, previous and both current slots
                /// use CarryFwdLossDetailJson.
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
                /// <summary>
                /// LossCFCurrentAssmntYear2021 is a separate property with its own class, so it and
                /// LossCFCurrentAssmntYear can both be written at once, and each is dropped
                /// independently when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }
                /// <summary>
                /// CurrentYearDistrUnitHolder uses its own nested LossSummaryDetailJson. That is a
                /// different type from the LosssummarydetailJSon used by CurrentYearLossCF, because
                /// the names differ in case and scope.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Its LossSummaryDetail is typed with the ITRJSon-level LosssummarydetailJSon, not
                /// with the class nested under CurrentYearDistrUnitHolderJson.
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
                    /// This is a four-amount summary nested inside CurrentYearDistrUnitHolderJson.
                    /// Outside that class it must be named through CurrentYearDistrUnitHolderJson.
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
                /// The ninth, eighth and seventh slots hold only a date and one amount, through
                /// CarryFwdLossDetailSpcfBusJson.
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
                    /// <summary>
                    /// The sixth through third slots share CarryFwdLossWithoutSpecBusOSJson, so
                    /// changing that class changes the JSON of all four slots.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev5thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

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
                    /// <summary>
                    /// The second-previous, previous and both current slots share the partial
                    /// CarryFwdLossDetailJson. Members added in its other parts show up in all
                    /// four.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrevYrToAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYearJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYear2021Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                /// <summary>
                /// This detail is a date plus seven amounts. It has LossFrmSpecifiedBusCF but
                /// neither LossFrmSpecBusCF nor LossFrmLifeInsBusUs115B.
                /// </summary>
                public class CarryFwdLossWithoutSpecBusOSJson
                {

                    public String DateOfFiling { get; set; }

                    /// <summary>
                    /// Newtonsoft calls a public method named ShouldSerialize plus a property name
                    /// before writing that property. Returning false for null or empty omits the
                    /// key, so a row built without setting DateOfFiling serializes only its Int64
                    /// amounts. Reading JSON back does not use this method.
                    /// </summary>
                    public Boolean ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// Each of these amounts is written even when it is 0 under default settings,
                    /// because only DateOfFiling has a ShouldSerialize check.
                    /// </summary>
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                }
                /// <summary>
                /// This detail has only a date and LossFrmSpecifiedBusCF. The ninth, eighth and
                /// seventh year slots therefore never emit the other carry-forward amounts.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public String DateOfFiling { get; set; }

                    /// <summary>
                    /// This uses the same Newtonsoft convention as the other detail classes:
                    /// DateOfFiling is dropped when it is null or empty.
                    /// </summary>
                    public Boolean ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling)) return false;
                        else return true;
                    }


                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                }
                public partial class CarryFwdLossDetailJson
                {
                  
                    /// <summary>
                    /// The class is partial, so its other parts may add further members. Any
                    /// ShouldSerialize method for them must sit in the same class.
                    /// </summary>
                    public String DateOfFiling { get; set; }

                    /// <summary>
                    /// This method keeps an unset DateOfFiling out of the JSON for every slot that
                    /// uses CarryFwdLossDetailJson.
                    /// </summary>
                    public Boolean ShouldSerializeDateOfFiling()
                    {
                        if (string.IsNullOrEmpty(DateOfFiling)) return false;
                        else return true;
                    }


                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate properties with
                    /// separate JSON keys. Setting one leaves the other at 0, and under default
                    /// settings both are written.
                    /// </summary>
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                }
            }

        }
    }
}
