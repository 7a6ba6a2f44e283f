/*
 * Declares plain data classes that Newtonsoft.Json maps to and from nested JSON objects, with no
 * logic except one conditional-serialization hook. The nesting of the C# classes mirrors the
 * nesting of the JSON: ITR2U_25MainJson contains ITRJson, which holds the capital-gain, 112A,
 * 115AD, VDA and other-sources schedule classes, and each class exposes its children as properties
 * of these nested types. Most reference-typed members, objects and lists, carry
 * NullValueHandling.Ignore, so an unset branch disappears from the output. Every long is a value
 * type, so under default settings it is written even at 0 and reads as 0 when its key is absent.
 * Nothing is computed here: totals and balances are only stored, and whatever fills them must keep
 * them consistent.
 */
using System.Collections.Generic;


namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {

        public partial class ITRJson
        {

            public partial class ScheduleCGFor23Json
            {

                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// Holds one claim row of two date strings and two long amounts. The dates are
                    /// kept as text and never parsed, so any format rule has to be enforced by the
                    /// code that fills or reads them.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                }
                /// <summary>
                /// Groups nine optional bucket objects and two optional totals objects, each
                /// dropped from the output when null. The suffixes 15Per, 20Per, 30Per, AppRate and
                /// DTAARate on the Stcg properties, and 10Per, 12_5Per, 20Per and DTAARate on the
                /// Ltcg properties, reappear as the StclSetoff and LtclSetOff column names inside
                /// the nested classes. The set therefore reads as a grid of rows and columns keyed
                /// by that shared suffix.
                /// </summary>
                public class CurrYrLossesJson
                {
                    /// <summary>
                    /// With Ignore, a null InLossSetOff leaves the key out of the JSON rather than
                    /// writing null. An instance whose fields are all zero is still written, with
                    /// every field shown as 0.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLossSetOffJson InLossSetOff { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcg15PerJson InStcg15Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcg20PerJson InStcg20Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcg30PerJson InStcg30Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcg12_5PerJson InLtcg12_5Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }

                    /// <summary>
                    /// TotLossSetOff and LossRemainSetOff carry the same nine columns as
                    /// InLossSetOff. No code here links them to the rows, so any totalling relation
                    /// among them is left to the code that assigns them.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// Lists all nine columns, five StclSetoff and four LtclSetOff, and has no
                    /// CurrYearIncome or CurrYrCapGain, unlike the row classes that follow.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }

                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }

                    }
                    /// <summary>
                    /// Each Stcg row class carries CurrYearIncome, the StclSetoff columns of the
                    /// four other short-term suffixes, and CurrYrCapGain. The row's own suffix is
                    /// left out, so this class has no StclSetoff15Per, and no Stcg row has an
                    /// LtclSetOff column. Adding a bucket means adding its column to every other
                    /// row and to the three nine-column classes.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Same shape as InStcg15PerJson, with StclSetoff20Per left out and
                    /// StclSetoff15Per present instead.
                    /// </summary>
                    public class InStcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Here StclSetoff30Per is the short-term column that is absent.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff20Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// The AppRate row drops StclSetoffAppRate and keeps the other four short-term
                    /// columns.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// The DTAARate row drops StclSetoffDTAARate and keeps the other four
                    /// short-term columns.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff20Per { get; set; }

                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }

                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Ltcg row classes take all five StclSetoff columns plus the LtclSetOff
                    /// columns of the other three long-term suffixes. Here LtclSetOff10Per is the
                    /// one that is absent.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }

                        public long LtclSetOff12_5Per { get; set; }

                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Drops LtclSetOff12_5Per and keeps LtclSetOff10Per, 20Per and DTAARate.
                    /// </summary>
                    public class InLtcg12_5PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }

                        public long LtclSetOff10Per { get; set; }

                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Drops LtclSetOff20Per. Its property names otherwise match the other Ltcg
                    /// rows, so code that copies columns by name can treat the rows alike.
                    /// </summary>
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }

                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }

                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Drops LtclSetOffDTAARate, so its long-term columns are 10Per, 12_5Per and
                    /// 20Per.
                    /// </summary>
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }

                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }

                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Property names match InLossSetOffJson exactly, including the Setoff spelling
                    /// on Stcl names and SetOff on Ltcl names. Under default naming that casing
                    /// becomes the written JSON key, so renaming a property changes the output.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }

                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }


                    /// <summary>
                    /// Holds the same nine columns as TotLossSetOffJson. It is a separate type, so
                    /// an instance of one cannot be assigned where the other is expected.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }

                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }

                    }


                }
                /// <summary>
                /// Holds ten DateRangeTypeJson slots: one for each of the nine bucket suffixes used
                /// above, plus VDATrnsfGainsUnder30Per. They share one type, so the same date-range
                /// shape repeats for every bucket, and each slot is omitted when null.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder15Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder20Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder30Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderAppRate { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderDTAARate { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder10Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder12_5Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder20Per { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnderDTAARate { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson VDATrnsfGainsUnder30Per { get; set; }
                }
            }

            /// <summary>
            /// Pairs a detail list with summary longs. The list items use
            /// Schedule112A115ADTypeJson, the same item type as Schedule115ADJson, and the summary
            /// fields mirror that class with the suffix 112A in place of 115AD. The totals are
            /// stored, not derived from the list, so editing the list does not update them.
            /// </summary>
            public class Schedule112AJson
            {
                /// <summary>
                /// A null list is omitted. An empty list is still written as an empty JSON array,
                /// because Ignore reacts only to null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
                public long Balance112ABE { get; set; }
                public long Balance112AAE { get; set; }
                public long TotalBalance112A { get; set; }
            }

            /// <summary>
            /// Same layout as Schedule112AJson, with every summary name ending in 115AD. A shared
            /// item type lets one row-building routine serve both detail lists.
            /// </summary>
            public class Schedule115ADJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
                public long Balance115ADBE { get; set; }
                public long Balance115ADAE { get; set; }
                public long TotalBalance115AD { get; set; }
            }

            /// <summary>
            /// TotIncCapGain sits beside the detail list and is not computed from the rows'
            /// IncomeFromVDA values. It holds whatever the caller assigned.
            /// </summary>
            public class ScheduleVDAJson
            {
                /// <summary>
                /// Dropped when null. An empty list is written as an empty array, while
                /// TotIncCapGain is still written either way.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncCapGain { get; set; }
                /// <summary>
                /// One transfer row, made of two date strings, HeadUndIncTaxed as free text, and
                /// three amounts. No relation among AcquisitionCost, ConsidReceived and
                /// IncomeFromVDA is enforced here.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }

            public partial class ScheduleOSJson
            {
                /// <summary>
                /// IncOthThanOwnRaceHorse and IncFromOwnHorse are optional objects dropped when
                /// null. TotOthSrcNoRaceHorse and IncChargeable between them are longs that are
                /// written even at 0.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                /// <summary>
                /// From here the schedule repeats DateRangeTypeJson for the lottery, online-games,
                /// dividend and DTAA slots, each skipped when null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmOnGames { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDAaiii { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1aA { get; set; }
                /// <summary>
                /// Unlike its neighbours, this property has no JsonProperty attribute, so a null
                /// value follows the serializer's own null handling instead of always being
                /// dropped. With Newtonsoft's default settings, it is written as a null key.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }

                /// <summary>
                /// NOT89A also lacks the attribute, so under default settings an unset value
                /// appears in the output as null rather than being left out.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }


                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Amounts in this class are stored independently. GrossIncChrgblTaxAtAppRate,
                    /// DividendGross, InterestGross and OthersGross are not summed from the fields
                    /// that follow them, so keeping them consistent is the job of the code that
                    /// fills them.
                    /// </summary>
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize plus the
                    /// property name before writing that property, and a false result drops
                    /// Dividend22f from the output. For example, 0 returns false and the key is
                    /// omitted, while 1200 or -5 returns true and the key is written. The hook
                    /// affects writing only: reading still sets the property, and a missing key
                    /// leaves it at 0. Renaming Dividend22f without renaming this method stops the
                    /// hook from being found.
                    /// </summary>
                    public bool ShouldSerializeDividend22f() { if (Dividend22f == 0) return false; else return true; }
                    public long Dividend22f { get; set; }

                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstSec10XIFirstProviso { get; set; }
                    public long IntrstSec10XISecondProviso { get; set; }
                    public long IntrstSec10XIIFirstProviso { get; set; }
                    public long IntrstSec10XIISecondProviso { get; set; }
                    public long IntrstFrmOthers { get; set; }

                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// Tot562x is stored beside the five 562x component fields that follow and is
                    /// not computed from them.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }

                    public long FamilyPension { get; set; }

                    /// <summary>
                    /// The scalar IncomeNotified89AOS comes before the optional
                    /// IncomeNotified89ATypeOS list, so a non-zero amount can be written while the
                    /// list is omitted. Nothing here checks that the two agree.
                    /// </summary>
                    public long IncomeNotified89AOS { get; set; }

                    /// <summary>
                    /// Skipped when null and written as an empty array when empty.
                    /// IncomeNotifiedOther89AOS and IncomeNotifiedPrYr89AOS, which follow, are
                    /// always written.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public long IncomeNotifiedOther89AOS { get; set; }
                    public long IncomeNotifiedPrYr89AOS { get; set; }
                    public long AnyOtherIncome { get; set; }

                    /// <summary>
                    /// OthersInc wraps its detail list in one more object, so the JSON holds an
                    /// OthersInc object whose OthersIncDtls key contains the array. Both levels are
                    /// dropped when null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public class OthersIncJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// The nature of income is free text, kept exactly as given. Only
                            /// OthAmount is numeric.
                            /// </summary>
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }

                    /// <summary>
                    /// These longs and the 68, 69 and 562x amounts after them have no attribute,
                    /// because NullValueHandling has no effect on non-nullable value types. They
                    /// are emitted at every level where this object itself is present.
                    /// </summary>
                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }

                    public long IncChrgblUs115BBJ { get; set; }

                    public long IncChrgblUs115BBE { get; set; }
                    public long CashCreditsUs68 { get; set; }

                    public long UnExplndInvstmntsUs69 { get; set; }
                    public long UnExplndMoneyUs69A { get; set; }
                    public long SumRecdPrYrBusTRU562xii { get; set; }
                    public long SumRecdPrYrLifIns562xiii { get; set; }
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    public long UnExplndExpndtrUs69C { get; set; }
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }

                    /// <summary>
                    /// Nests a per-year list beside TotalIncomeBenefit and TotalTaxBenefit. The
                    /// totals are plain properties, so with rows whose IncomeBenefit values are 100
                    /// and 200, TotalIncomeBenefit stays 0 unless the caller sets it to 300.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public class TaxAccumulatedBalRecPFJson
                    {

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// AssessmentYear is a string, so its text is written back unchanged.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }

                    }

                    /// <summary>
                    /// OthersGrossDtlsJson and PTIOthersGrossDtlsJson below have the same two
                    /// fields but are distinct types, so a list of one cannot be assigned to the
                    /// other's property.
                    /// </summary>
                    public long OthersGross { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// PassThrIncOSChrgblSplRate is a separate long and is not derived from
                    /// PTIOthersGrossDtls.
                    /// </summary>
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// Holds a long total plus an optional NRIOsDTAA object. The wrapper is skipped
                    /// when null, but once it is present, TotalAmtTaxUsDTAASchOs is always written.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                    public partial class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                    }

                    /// <summary>
                    /// Deductions is the last optional object. The longs after it are always
                    /// emitted, so a reader sees BalanceNoRaceHorse as 0 when nothing was assigned.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }

                    public long Increliefus89AOS { get; set; }

                    public long BalanceNoRaceHorse { get; set; }
                }
            }

        }
    }
}
