namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        /// <summary>
        /// ITRJSON: Root object. 
        /// </summary>
        public partial class ITRJSon
        {

            public partial class NRIDTAADtlsSchOSJSon
            {
                /// <summary>
                /// Rates are held as double, unlike the whole-number long amounts used everywhere
                /// else in this model.
                /// </summary>
                public double RateAsPerITAct { get; set; }
                public double ApplicableRate { get; set; }
            }

            /// <summary>
            /// All amounts are long, so they carry no fractional part and default to 0 when not
            /// set. A zero is still written to the JSON, because these members have no null
            /// handling.
            /// </summary>
            public class DeductionsJSon
            {
                public long Expenses { get; set; }
                public long Depreciation { get; set; }
                public long UsrIntExp57 { get; set; }
                public long IntExp57 { get; set; }
                /// <summary>
                /// TotDeductions is stored as its own field and is not computed here from the other
                /// members. Whoever fills this object keeps it consistent with them.
                /// </summary>
                public long TotDeductions { get; set; }
            }

            /// <summary>
            /// This class holds one description and amount pair. SourceDescription is a string and
            /// may be null. SourceAmount defaults to 0.
            /// </summary>
            public class OthersGrossDtlsJSon
            {
                public string SourceDescription { get; set; }
                public long SourceAmount { get; set; }
            }

            /// <summary>
            /// Each figure is a separate long with no calculation in this class.
            /// BalanceOwnRaceHorse is kept in line with the other fields by the code that sets
            /// them.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }
                public long DeductSec57 { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                /// <summary>
                /// This is stored rather than derived here, so changing one of the other fields
                /// does not update it.
                /// </summary>
                public long BalanceOwnRaceHorse { get; set; }
            }

            /// <summary>
            /// Schedule: Schedule CYLA
            /// Property: Schedule Current Year Loss after Set-off of Loss
            /// </summary>
            public class ScheduleCYLAJSon
            {
                public string CYLAEditFlag { get; set; }

                /// <summary>
                /// Newtonsoft.Json calls this method by naming convention (ShouldSerialize plus the
                /// property name) to decide whether CYLAEditFlag is written. Renaming either member
                /// without the other silently breaks that link, and the flag is then always
                /// written.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    // Both null and "" leave the flag out of the JSON, so an empty string is not a
                    // way to send an empty value. Any non-empty text, including whitespace, is
                    // written as is.
                    if (string.IsNullOrEmpty(CYLAEditFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// With Ignore, a null sub-object leaves its key out of the output instead of
                /// writing "TotalCurYr": null. Every block in this schedule follows the same rule,
                /// so a head left unset is absent from the JSON rather than present and empty.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalCurYrJSon TotalCurYr { get; set; }

                /// <summary>
                /// House property uses IncCYLAHPJson. It has no HP-loss column, so this head
                /// receives only business and other-source set-offs.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public HPCYLAJSon HP { get; set; }

                /// <summary>
                /// The four business heads share BusIncCYLAJson. It has no business-loss column,
                /// only HP and other-source set-offs.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SpeculationIncomeJSon SpeculationIncome { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }

                /// <summary>
                /// The capital-gain and DTAA-rate heads from here to IncOSDTAA use the outer
                /// wrapper classes. Each of those wraps the shared IncCYLAJSon, so its fields are
                /// the HP, business and other-source set-off columns together.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public STCG15PerJSon STCG15Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public STCG30PerJSon STCG30Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public STCGAppRateJSon STCGAppRate { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public STCGDTAARateJSon STCGDTAARate { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LTCG10PerJSon LTCG10Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LTCG20PerJSon LTCG20Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LTCGDTAARateJSon LTCGDTAARate { get; set; }

                /// <summary>
                /// Inside ScheduleCYLAJSon the type name resolves to the nested
                /// OthSrcExclRaceHorseLotteryJSon, which holds an IncCYLAOSJson. It does not
                /// resolve to the outer class of the same name, which holds an IncCYLAJSon. Moving
                /// or renaming the nested class would quietly switch this property to the other
                /// shape.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncOSDTAAJSon IncOSDTAA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }

                /// <summary>
                /// This is a wrapper only. Its one property IncCYLA carries the figures and is
                /// omitted when null.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    /// <summary>
                    /// The amount of income of current year
                    /// Column Info: @IncrBFLossC1
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public class BusProfExclSpecProfJSon
                {
                    /// <summary>
                    /// The amount of income of current year
                    /// Column Info: @IncrBFLossC2
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public class SpeculationIncomeJSon
                {
                    /// <summary>
                    /// The amount of income of current year
                    /// Column Info: @IncrBFLossC3
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                public class SpecifiedBusIncomeJSon
                {
                    /// <summary>
                    /// The amount of income of current year
                    /// Column Info: @IncrBFLossC4
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Object: Bus Inc CYLA
                /// </summary>
                public class BusIncCYLAJson
                {

                    /// <summary>
                    /// Column Name: IncrBFLossC13
                    /// Column Info: The amount of income of current year
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }

                    /// <summary>
                    /// Column Name: IncrBFLossC14
                    /// Column Info: House property loss claimed to be set off in current year (enter positive value)
                    /// </summary>
                    public long HPlossCurYrSetoff { get; set; }

                    /// <summary>
                    /// Column Name: IncrBFLossC16
                    /// Column Info: Other sources (excluding loss from activity of owning and maintaining race horses/lottery/cross word Puzzles etc.) loss (other than speculative loss) claimed to be set off against income
                    /// </summary>
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }

                    /// <summary>
                    /// Column Name: IncrBFLossC17
                    /// Column Info: Balance income/(loss) under the head after set off of current year losses
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// This is a wrapper for the house property head. IncCYLA is dropped from the JSON
                /// when null.
                /// </summary>
                public class HPCYLAJSon
                {
                    /// <summary>
                    /// The amount of income of current year
                    /// Column Info: @IncCYLAC1
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncCYLAHPJson IncCYLA { get; set; }
                }

                /// <summary>
                /// The C7 balance is the C3 income after the C4 and C6 set-offs. For example,
                /// 100000 income with 30000 business loss and 20000 other-source loss set off
                /// leaves 50000. The set-off columns hold positive values, as their own
                /// descriptions ask.
                /// </summary>
                public class IncCYLAHPJson
                {

                    /// <summary>
                    /// Column Name: IncCYLAC3
                    /// Column Info: The amount of income of current year
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }

                    /// <summary>
                    /// Column Name: IncCYLAC4
                    /// Column Info: Business loss claimed to be set off in current year (enter positive value)
                    /// </summary>
                    public long BusLossSetoff { get; set; }

                    /// <summary>
                    /// Column Name: IncCYLAC6
                    /// Column Info: Other sources (excluding loss from activity of owning and maintaining race horses/lottery/cross word Puzzles etc.) loss (other than speculative loss) claimed to be set off against income
                    /// </summary>
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }

                    /// <summary>
                    /// Column Name: IncCYLAC7
                    /// Column Info: Balance income/(loss) under the head after set off of current year losses
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// This nested type shadows the outer class of the same name within
                /// ScheduleCYLAJSon. Its payload IncCYLAOSJson has HP and business set-off columns
                /// but no other-source column, because it is itself the other-sources head.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    /// <summary>
                    /// The amount of income of current year
                    /// Column Info: OthSrcExclRaceHorseLotteryfivei
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncCYLAOSJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Object: Inc CYLAOS
                /// </summary>
                public class IncCYLAOSJson
                {

                    /// <summary>
                    /// Column Name: IncCYLAOSvi
                    /// Column Info: The amount of income of current year
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }

                    /// <summary>
                    /// Column Name: IncCYLAOSvii
                    /// Column Info: House property loss claimed to be set off in current year (enter positive value)
                    /// </summary>
                    public long HPlossCurYrSetoff { get; set; }

                    /// <summary>
                    /// Column Name: IncCYLAOSviii
                    /// Column Info: Business loss claimed to be set off in current year (enter positive value)
                    /// </summary>
                    public long BusLossSetoff { get; set; }

                    /// <summary>
                    /// Column Name: IncCYLAOSix
                    /// Column Info: Balance income/(loss) under the head after set off of current year losses
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }

            /// <summary>
            /// Object:Total Current Yr
            /// </summary>
            public class TotalCurYrJSon
            {
                /// <summary>
                /// House property loss claimed to be set off in current year (enter positive value)
                /// </summary>
                public long TotHPlossCurYr { get; set; }

                /// <summary>
                /// Business loss claimed to be set off in current year (enter positive value)
                /// </summary>
                public long TotBusLoss { get; set; }

                /// <summary>
                /// Other sources (excluding loss from activity of owning and maintaining race horses/lottery/cross word Puzzles etc.) loss (other than speculative loss) claimed to be set off against income
                /// </summary>
                public long TotOthSrcLossNoRaceHorse { get; set; }
            }

            /// <summary>
            /// All the wrappers from here to IncOSDTAAJSon differ only in name. Each wraps an
            /// IncCYLAJSon that is omitted when null, so the JSON key name is the only thing
            /// telling the heads apart.
            /// </summary>
            public class STCG15PerJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: StcgApplRte15C1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCG30PerJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: StcgApplRte30C1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCGAppRateJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: StcgApplOthC1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCGDTAARateJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: StcgDtaaC1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCG10PerJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: LtcgApplRte10C1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCG20PerJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: LtcgApplRte20C1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCGDTAARateJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: LtcgDtaaC1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            /// <summary>
            /// This class is reachable only from outside ScheduleCYLAJSon. Code inside that
            /// schedule sees the nested class of the same name instead.
            /// </summary>
            public class OthSrcExclRaceHorseLotteryJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: OthSrcExclRaceHorseLotteryC1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            /// <summary>
            /// This class is distinct from ProfitFrmRaceHorseJson inside ScheduleBFLAJSon. C# names
            /// are case-sensitive, so the two do not clash.
            /// </summary>
            public class ProfitFrmRaceHorseJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: ProfitFrmRaceHorPersonalSkillC1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            /// <summary>
            /// This is separate from IncOSDTAAJson under ScheduleBFLAJSon, which differs only by
            /// case and carries brought-forward figures instead.
            /// </summary>
            public class IncOSDTAAJSon
            {
                /// <summary>
                /// The amount of income of current year
                /// Column Info: OtherSrcDtaretC1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }
            /// <summary>
            /// Object: Inc CYLA
            /// </summary>
            public class IncCYLAJSon
            {

                /// <summary>
                /// Column Name: IncCYLAi
                /// Column Info: The amount of income of current year
                /// </summary>
                public long IncOfCurYrUnderThatHead { get; set; }

                /// <summary>
                /// Column Name: IncCYLAii
                /// Column Info: House property loss claimed to be set off in current year (enter positive value)
                /// </summary>
                public long HPlossCurYrSetoff { get; set; }

                /// <summary>
                /// Column Name: IncCYLAiii
                /// Column Info: Business loss claimed to be set off in current year (enter positive value)
                /// </summary>
                public long BusLossSetoff { get; set; }

                /// <summary>
                /// Column Name: IncCYLAiv
                /// Column Info: Other sources (excluding loss from activity of owning and maintaining race horses/lottery/cross word Puzzles etc.) loss (other than speculative loss) claimed to be set off against income
                /// </summary>
                public long OthSrcLossNoRaceHorseSetoff { get; set; }

                /// <summary>
                /// Column Name: IncCYLAv
                /// Column Info: Balance income/(loss) under the head after set off of current year losses
                /// </summary>
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Object: Total loss setoff
            /// </summary>
            public class TotalLossSetOffJSon
            {

                /// <summary>
                /// Column Name: TotHPlossCurYrSetoff
                /// Column Info: House property loss claimed to be set off in current year (enter positive value)
                /// </summary>
                public long TotHPlossCurYrSetoff { get; set; }

                /// <summary>
                /// Column Name: TotBusLossSetoff
                /// Column Info: Business loss claimed to be set off in current year (enter positive value)
                /// </summary>
                public long TotBusLossSetoff { get; set; }

                /// <summary>
                /// Column Name: TotOthSrcLossNoRaceHorseSetoff
                /// Column Info: Other sources (excluding loss from activity of owning and maintaining race horses/lottery/cross word Puzzles etc.) loss (other than speculative loss) claimed to be set off against income
                /// </summary>
                public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
            }

            /// <summary>
            /// Object: Loss Rem AftSetOff
            /// </summary>
            public class LossRemAftSetOffJSon
            {

                /// <summary>
                /// Column Name: BalHPlossCurYrAftSetoff
                /// Column Info: House property loss remaining after set off
                /// </summary>
                public long BalHPlossCurYrAftSetoff { get; set; }

                /// <summary>
                /// Column Name: BalBusLossAftSetoff
                /// Column Info: Business loss remaining after set off
                /// </summary>
                public long BalBusLossAftSetoff { get; set; }

                /// <summary>
                /// Column Name: BalOthSrcLossNoRaceHorseAftSetoff
                /// Column Info: Other sources loss (excluding loss from activity of owning and maintaining race horses) remaining after set off
                /// </summary>
                public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
            }

            /// <summary>
            /// Schedule: Schedule BFLA
            /// Property: Schedule - Income of current year after set off of brought forward losses of earlier years (BFLA)
            /// </summary>
            public class ScheduleBFLAJSon
            {
                /// <summary>
                /// The edit flag follows the same optional pattern as CYLAEditFlag. It is written
                /// only when non-empty.
                /// </summary>
                public string BFLAEditFlag { get; set; }

                /// <summary>
                /// Newtonsoft.Json finds this method by name. It must stay paired with
                /// BFLAEditFlag.
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    // Null and "" both omit the key. Any other text is written unchanged.
                    if (string.IsNullOrEmpty(BFLAEditFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Each head here is optional and is left out of the JSON when null. The per-head
                /// types map one-to-one to the IncBFLAcbc columns noted on each wrapper.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public HP1JSon HP { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Busprofexclspecprof1JSon BusProfExclSpecProf { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Profgainus115b2JSon ProfGainUs115B { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Speculationincome1JSon SpeculationIncome { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Specifiedbusincome1JSon SpecifiedBusIncome { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Stcg15per1Jso STCG15Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Stcg30per1JSon STCG30Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Stcgapprate1JSon STCGAppRate { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Ltcg10per1JSon LTCG10Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Ltcg20per1JSon LTCG20Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }

                /// <summary>
                /// The three other-sources heads use IncBFLAWithPreJSon. It has no same-head
                /// brought-forward loss column, only the unabsorbed depreciation and section 35(4)
                /// set-offs.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                /// <summary>
                /// This resolves to the nested ProfitFrmRaceHorseJson with a lowercase "on". It is
                /// not the outer ProfitFrmRaceHorseJSon used by the CYLA schedule.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }

                /// <summary>
                /// This resolves to the nested IncOSDTAAJson, not the outer IncOSDTAAJSon that
                /// wraps the CYLA payload.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }

                /// <summary>
                /// This is a plain long, so it is always written, as 0 when never set. The null
                /// handling that applies to the sibling objects does not cover it.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// This wrapper is nested in ScheduleBFLAJSon and is used only by its
                /// OthSrcExclRaceHorse property.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {
                    /// <summary>
                    /// The amount of income or loss of current year
                    /// Column Info: OthSrcExclRaceHorseLtrycbc1
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// This wrapper is nested and is used only for the BFLA race-horse head. Its
                /// payload omits the same-head brought-forward loss column.
                /// </summary>
                public class ProfitFrmRaceHorseJson
                {
                    /// <summary>
                    /// The amount of income or loss of current year
                    /// Column Info: ProfitFrmRaceHorsePersonalSkillcbc1
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// This wrapper is nested and is used only for the BFLA DTAA-rate other-sources
                /// head.
                /// </summary>
                public class IncOSDTAAJson
                {
                    /// <summary>
                    /// The amount of income or loss of current year
                    /// Column Info: OtherSrcDtaretcbc1
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// Object: Inc BFLA With Pre
                /// </summary>
                public class IncBFLAWithPreJSon
                {

                    /// <summary>
                    /// Column Name: IncBFLA1
                    /// Column Info: The amount of income or loss of current year
                    /// </summary>
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }

                    /// <summary>
                    /// Column Name: BFlossSetoff1
                    /// Column Info: Set-off of brought forward unabsorbed depreciation
                    /// </summary>
                    public long BFUnabsorbedDeprSetoff { get; set; }

                    /// <summary>
                    /// Column Name: BFLossSetoff2
                    /// Column Info: Set-off of brought forward allowance under section 35(4)
                    /// </summary>
                    public long BFAllUs35Cl4Setoff { get; set; }

                    /// <summary>
                    /// Column Name: BFLossSetoff3
                    /// Column Info: Balance income/(loss) after adjustment of B/f losses (enter negative in brackets)
                    /// </summary>
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
            }

            /// <summary>
            /// This is the house property wrapper for BFLA. Its IncBFLAJSon carries same-head loss,
            /// unabsorbed depreciation and section 35(4) set-offs. The balance column may go
            /// negative, as its description notes.
            /// </summary>
            public class HP1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc1
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Busprofexclspecprof1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc2
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Profgainus115b2JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc3
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Speculationincome1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc4
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Specifiedbusincome1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc5
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// The class name ends in "Jso", not "JSon". The STCG15Per property refers to it by
            /// this exact name, so both must change together.
            /// </summary>
            public class Stcg15per1Jso
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc6
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcg30per1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc7
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgapprate1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc8
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgdtaarate1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc9
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg10per1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc10
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg20per1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc11
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcgdtaarate1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc12
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Profitfrmracehorse1JSon
            {
                /// <summary>
                /// The amount of income or loss of current year
                /// Column Info: IncBFLAcbc13
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// Object: Inc BFLA
            /// </summary>
            public class IncBFLAJSon
            {

                /// <summary>
                /// Column Name: IncBFLAvii
                /// Column Info: The amount of income or loss of current year
                /// </summary>
                public long IncOfCurYrUndHeadFromCYLA { get; set; }

                /// <summary>
                /// Column Name: BFlossSetoffvii
                /// Column Info: Set-off of brought forward loss of earlier years under the same head
                /// </summary>
                public long BFlossPrevYrUndSameHeadSetoff { get; set; }

                /// <summary>
                /// Column Name: BFlossSetoffviii
                /// Column Info: Set-off of brought forward unabsorbed depreciation
                /// </summary>
                public long BFUnabsorbedDeprSetoff { get; set; }

                /// <summary>
                /// Column Name: BFLossSetoffix
                /// Column Info: Set-off of brought forward allowance under section 35(4)
                /// </summary>
                public long BFAllUs35Cl4Setoff { get; set; }

                /// <summary>
                /// Column Name: BFLossSetoffx
                /// Column Info: Balance income/(loss) after adjustment of B/f losses (enter negative in brackets)
                /// </summary>
                public long IncOfCurYrAfterSetOffBFLosses { get; set; }
            }

            /// <summary>
            /// Object: Total BFLossSetoff
            /// </summary>
            public class TotalbflosssetoffJSon
            {

                /// <summary>
                /// Column Name: TotBFLossSetoff
                /// Column Info: Total brought forward loss of earlier years set off in the current year
                /// </summary>
                public long TotBFLossSetoff { get; set; }

                /// <summary>
                /// Column Name: TotUnabsorbedDeprSetoff
                /// Column Info: Total depreciation set off
                /// </summary>
                public long TotUnabsorbedDeprSetoff { get; set; }

                /// <summary>
                /// Column Name: TotAllUs35cl4Setoff
                /// Column Info: Total allowance under section 35(4) set off in the current year
                /// </summary>
                public long TotAllUs35cl4Setoff { get; set; }
            }

            /// <summary>
            /// Schedule: Schedule - Carry forward and set off of current year's losses 
            /// </summary>
            public partial class ScheduleCFLJson
            {
                /// <summary>
                /// Object: LossCFFromPrev9thYearFromAY
                /// Property: LossCFFromPrev9thYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrev8thYearFromAY
                /// Property: LossCFFromPrev8thYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrev7thYearFromAY
                /// Property: LossCFFromPrev7thYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrev6thYearFromAY
                /// Property: LossCFFromPrev6thYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrev5thYearFromAY
                /// Property: LossCFFromPrev5thYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrev4thYearFromAY
                /// Property: LossCFFromPrev4thYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrev3rdYearFromAY
                /// Property: LossCFFromPrev3rdYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrev2ndYearFromAY
                /// Property: LossCFFromPrev2ndYearFromAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }

                /// <summary>
                /// Object: LossCFFromPrevYrToAY
                /// Property: LossCFFromPrevYrToAY
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }

                /// <summary>
                /// Object: LossCFCurrentAssmntYear
                /// Property: LossCFCurrentAssmntYear
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }

                /// <summary>
                /// Object: LossCFCurrent AssmntYear 2021
                /// Property: LossCFCurrent AssmntYear 2021
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                /// <summary>
                /// Object: LossCFCurrent AssmntYear 2022
                /// Property: LossCFCurrent AssmntYear 2022
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }

                /// <summary>
                /// Object: LossCFCurrent AssmntYear 2023
                /// Property: LossCFCurrent AssmntYear 2023
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
            }
        }
    }
}
