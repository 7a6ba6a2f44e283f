/*
 * Plain data-transfer classes that Newtonsoft.Json maps to and from nested JSON objects, with no
 * logic of their own. Each property is written under its own C# name, so renaming a property
 * renames its JSON key. Object and list properties marked with NullValueHandling.Ignore are left
 * out of the output when null. The long and double fields are value types, so they are always
 * written, and a missing key reads back as 0. The serializer builds the tree top-down from the
 * outer types, such as AccruOrRecOfCGJSon, ScheduleOSJSon and the schedule classes, through their
 * typed children.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {

            public partial class Inltcg20per
            {
                /// <summary>
                /// These two longs serialize as plain JSON numbers. A value left unset is written
                /// as 0 rather than omitted, so a zero amount and an absent amount look the same in
                /// the output.
                /// </summary>
                public long LtclSetOffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }

            }
            /// <summary>
            /// Holds nine long columns: CurrYearIncome, five short-term columns, three long-term
            /// columns and CurrYrCapGain. It has no LtclSetOffDTAARate, which Totlosssetoff and
            /// Lossremainsetoff both carry, so code that copies columns between these types must
            /// skip that one here.
            /// </summary>
            public class Inltcgdtaarate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff20Per { get; set; }
                public long StclSetoff30Per { get; set; }
                /// <summary>
                /// StclSetoffAppRate and StclSetoffDTAARate follow the three fixed-percentage
                /// short-term columns. The same five short-term names recur in Totlosssetoff and
                /// Lossremainsetoff, which keeps copying between them by name simple.
                /// </summary>
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff12_5Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long CurrYrCapGain { get; set; }

            }
            /// <summary>
            /// Has the same nine long columns as Lossremainsetoff, with identical names and order,
            /// but the two are separate types. One cannot be assigned to the other without copying
            /// field by field.
            /// </summary>
            public class Totlosssetoff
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
            /// Each column defaults to 0. A fresh instance therefore serializes as nine zero-valued
            /// keys, not as an empty object.
            /// </summary>
            public class Lossremainsetoff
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
            /// Groups ten bucket wrappers, each holding a single DateRange object. Nine of them are
            /// dropped from the JSON when null. A caller can therefore send only the buckets it
            /// fills.
            /// </summary>
            public class AccruOrRecOfCGJSon
            {
                /// <summary>
                /// With Ignore set, a null bucket produces no key at all rather than
                /// "ShortTermUnder15Per": null. A reader of the output must treat a missing bucket
                /// as absent, not as zeros.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder15per ShortTermUnder15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder20per ShortTermUnder20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder30per ShortTermUnder30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderapprate ShortTermUnderAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder10per LongTermUnder10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder12_5per LongTermUnder12_5Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder20per LongTermUnder20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }
                /// <summary>
                /// Unlike the other nine buckets, this property has no NullValueHandling setting. A
                /// null value is therefore written according to the serializer's own settings,
                /// which under Newtonsoft defaults means an explicit JSON null.
                /// </summary>
                public VDATrnsfGainsUnder30Per VDATrnsfGainsUnder30Per { get; set; }
            }
            /// <summary>
            /// A one-property wrapper. The JSON nests the five period amounts under a "DateRange"
            /// key inside the bucket, so the wrapper level cannot be flattened without changing the
            /// shape.
            /// </summary>
            public class Shorttermunder15per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }
            /// <summary>
            /// Holds five long period amounts, written under the exact keys Upto15Of6,
            /// Up16Of6To15Of9, Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3. The same five
            /// names recur unchanged in Daterange1 through Daterange7. Three buckets share this
            /// type: Shorttermunder15per, Shorttermunder20per and Longtermunder12_5per.
            /// </summary>
            public class Daterange
            {
                /// <summary>
                /// No field here sums the other four. Any total across the five periods must be
                /// computed by the caller.
                /// </summary>
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }
            /// <summary>
            /// Reuses Daterange, the same type as Shorttermunder15per. A change to Daterange's
            /// fields alters the JSON shape of all three buckets that share it.
            /// </summary>
            public class Shorttermunder20per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }
            /// <summary>
            /// Points at Daterange1 rather than Daterange, although both have the same five fields.
            /// </summary>
            public class Shorttermunder30per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }
            /// <summary>
            /// A separate class with the same keys as Daterange. Instances are not interchangeable
            /// with Daterange in C#, but they serialize to identical JSON.
            /// </summary>
            public class Daterange1
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }
            /// <summary>
            /// Wraps Daterange2 under the "DateRange" key, like the other bucket wrappers.
            /// </summary>
            public class Shorttermunderapprate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }
            /// <summary>
            /// Has the same five period keys as Daterange. Editing one of these copies does not
            /// update the others.
            /// </summary>
            public class Daterange2
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }
            /// <summary>
            /// Wraps Daterange3 under the "DateRange" key, omitted when null.
            /// </summary>
            public class Shorttermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }
            /// <summary>
            /// Has the same five long period fields as the other DateRange classes. Each defaults
            /// to 0 when its key is missing on read.
            /// </summary>
            public class Daterange3
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }
            /// <summary>
            /// Wraps Daterange4 under the "DateRange" key, omitted when null.
            /// </summary>
            public class Longtermunder10per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange4 DateRange { get; set; }
            }
            /// <summary>
            /// Has the same five period keys as Daterange, kept as a distinct C# type.
            /// </summary>
            public class Daterange4
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }
            /// <summary>
            /// Shares the Daterange type with the two short-term buckets. It does not have its own
            /// numbered copy.
            /// </summary>
            public class Longtermunder12_5per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }

            }
            /// <summary>
            /// Wraps Daterange5 under the "DateRange" key, omitted when null.
            /// </summary>
            public class Longtermunder20per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }
            /// <summary>
            /// Has the same five long period fields. Changing this class affects only
            /// Longtermunder20per.
            /// </summary>
            public class Daterange5
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }
            /// <summary>
            /// Wraps Daterange6 under the "DateRange" key, omitted when null.
            /// </summary>
            public class Longtermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }
            /// <summary>
            /// Has the same five period keys, used only by Longtermunderdtaarate.
            /// </summary>
            public class Daterange6
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }
            /// <summary>
            /// The wrapper's own DateRange is dropped when null, even though the parent property
            /// that holds this wrapper has no such setting.
            /// </summary>
            public class VDATrnsfGainsUnder30Per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange7 DateRange { get; set; }
            }
            /// <summary>
            /// Has the same five period keys, used only by VDATrnsfGainsUnder30Per.
            /// </summary>
            public class Daterange7
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }

            /// <summary>
            /// Pairs a detail list with eleven aggregate long fields. Nothing in this class derives
            /// the aggregates from the list. Whoever fills the object must keep SaleValue112A,
            /// Balance112A and the other totals consistent with the rows themselves.
            /// </summary>
            public class Schedule112AJSon
            {
                /// <summary>
                /// A null list is omitted from the JSON. An empty list is still written as [], so
                /// the two cases produce different output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                /// <summary>
                /// This aggregate's name ends in B1B2, while each row carries
                /// LTCGBeforelower6and11. The row and total fields do not share a naming pattern,
                /// so mapping one to the other cannot be done by name.
                /// </summary>
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
                /// <summary>
                /// Balance112ABE and Balance112AAE sit alongside Balance112A and TotalBalance112A
                /// as four independent values. No relation among them is enforced here.
                /// </summary>
                public long Balance112ABE { get; set; }
                public long Balance112AAE { get; set; }
                public long TotalBalance112A { get; set; }
            }
            /// <summary>
            /// One row of the 112A detail list. Its numeric fields mix double and long, so per-unit
            /// figures can carry fractions while totals cannot.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                /// <summary>
                /// The date-like fields are plain strings and are serialized verbatim. No date
                /// parsing or format check happens here, so the caller must supply the exact text
                /// expected in the JSON.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                public string ShareTransferredOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                /// <summary>
                /// NumSharesUnits and SalePricePerShareUnit are doubles. For example, 10.5 units at
                /// 100.25 each gives 1052.625, but TotSaleValue is a long and cannot hold the
                /// fractional part. The caller decides how it is rounded.
                /// </summary>
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                /// <summary>
                /// A long total. JSON for this key should carry a whole number when it is read
                /// back.
                /// </summary>
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                /// <summary>
                /// AcquisitionCost is a double, while CostAcqWithoutIndx just above is a long. The
                /// two are not the same numeric type, despite the similar names.
                /// </summary>
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelower6and11 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                /// <summary>
                /// ExpExclCnctTransfer is a double here, but the matching aggregate
                /// ExpExclCnctTransfer112A is a long. Summing rows into the total needs an explicit
                /// conversion.
                /// </summary>
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }
            }
            /// <summary>
            /// Mirrors Schedule112AJSon field for field, with a 115AD suffix on each aggregate. The
            /// two are separate types and cannot be substituted for each other.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJSon> Schedule115ADDtls { get; set; }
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
            /// Has the same fifteen fields, types and JSON keys as Schedule112ADtlsJSon. A row
            /// serialized from either class produces the same object shape.
            /// </summary>
            public class Schedule115ADDtlsJSon
            {
                public string ShareOnOrBefore { get; set; }
                public string ShareTransferredOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelower6and11 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }

            }
            /// <summary>
            /// Holds a detail list that is omitted when null, plus two long totals. The totals are
            /// not computed from the rows in this class.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncCapGain { get; set; }
                public long TotIncBusiness { get; set; }

                /// <summary>
                /// Nested inside ScheduleVDAJson, so code outside must name it
                /// ScheduleVDAJson.ScheduleVDADtlsJson. That is a distinct type from any top-level
                /// class of the same short name.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// The dates and HeadUndIncTaxed are free strings, written as given with no
                    /// validation.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    /// <summary>
                    /// Three long amounts per row. Nothing here ties IncomeFromVDA to
                    /// ConsidReceived minus AcquisitionCost, so any such relation is the caller's
                    /// responsibility.
                    /// </summary>
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }
            /// <summary>
            /// Aggregates income objects and two long totals. It also nests eleven wrapper classes,
            /// each holding one DateRangeTypeOSJson under a "DateRange" key. Every object-valued
            /// property here is omitted from the JSON when null.
            /// </summary>
            public class ScheduleOSJSon
            {
                /// <summary>
                /// A null IncOthThanOwnRaceHorse drops the whole nested block from the output.
                /// TotOthSrcNoRaceHorse is still written, as 0 if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                /// <summary>
                /// A long that is not derived from the nested objects. It is serialized as whatever
                /// value the caller stored.
                /// </summary>
                public long IncChargeableFrmOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJSon DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aAJSon DividendIncUs115A1aA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDJSon DividendIncUs115BBD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1IBdJSon DividendIncUs115AD1IBd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                /// <summary>
                /// All eleven nested wrappers in ScheduleOSJSon share one shape: a single DateRange
                /// of type DateRangeTypeOSJson, dropped when null. They differ only in class name
                /// and in the parent key they appear under.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }

                }
                /// <summary>
                /// Same one-field wrapper shape as DividendIncUs115BBDAJson.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Same one-field wrapper shape, referenced by IncFrmOnGames.
                /// </summary>
                public class IncFrmOnGamesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Same one-field wrapper shape, referenced by DividendDTAA.
                /// </summary>
                public class DividendDTAAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115A1aiJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115BBDAaiiiJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115A1aAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115ACJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115BBDJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115AD1iDivJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115AD1IBdJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }
            /// <summary>
            /// A flat list of long amounts plus five nested members that are omitted when null.
            /// Totals such as DividendGross, InterestGross, OthersGross and BalanceNoRaceHorse are
            /// stored, not computed. Each must be kept consistent with its component fields by the
            /// caller.
            /// </summary>
            public class IncOthThanOwnRaceHorseJSon
            {
                public long GrossIncChrgblTaxAtAppRate { get; set; }
                /// <summary>
                /// DividendGross sits beside DividendOthThan22e, Dividend22e and Dividend22f, but
                /// no sum is enforced between them.
                /// </summary>
                public long DividendGross { get; set; }
                public long DividendOthThan22e { get; set; }
                public long Dividend22e { get; set; }
                public long Dividend22f { get; set; }
                /// <summary>
                /// InterestGross is independent of the four interest fields that follow. Setting
                /// the components leaves it at 0 unless it is assigned too.
                /// </summary>
                public long InterestGross { get; set; }
                public long IntrstFrmSavingBank { get; set; }
                public long IntrstFrmTermDeposit { get; set; }
                public long IntrstFrmIncmTaxRefund { get; set; }
                public long NatofPassThrghIncome { get; set; }
                public long IntrstFrmOthers { get; set; }
                public long RentFromMachPlantBldgs { get; set; }
                /// <summary>
                /// Tot562x and the six 562x fields after it are separate longs. Tot562x is not
                /// recalculated from them.
                /// </summary>
                public long Tot562x { get; set; }
                public long Aggrtvaluewithoutcons562x { get; set; }
                public long Immovpropwithoutcons562x { get; set; }
                public long Immovpropinadeqcons562x { get; set; }
                public long Anyotherpropwithoutcons562x { get; set; }
                public long Anyotherpropinadeqcons562x { get; set; }
                public long SumRecdPrYrBusTRU562xii { get; set; }
                public long AnyOtherIncome { get; set; }
                /// <summary>
                /// OthersInc wraps a list of nature-and-amount rows. When the wrapper is null the
                /// key is omitted, but a non-null wrapper with a null list writes OthersIncDtls as
                /// null under default settings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long IncChargeableSpecialRates { get; set; }
                public long LtryPzzlChrgblUs115BB { get; set; }
                public long IncChrgblUs115BBJ { get; set; }
                public long IncChrgblUs115BBE { get; set; }
                public long CashCreditsUs68 { get; set; }
                public long UnExplndInvstmntsUs69 { get; set; }
                public long UnExplndMoneyUs69A { get; set; }
                public long UnDsclsdInvstmntsUs69B { get; set; }
                public long UnExplndExpndtrUs69C { get; set; }
                public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                public long OthersGross { get; set; }
                /// <summary>
                /// The OthersGrossDtls rows are separate from the OthersGross long above. The list
                /// and the total are not reconciled here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                public long PassThrIncOSChrgblSplRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                /// <summary>
                /// Both IncChargblSplRateOS and Deductions disappear from the JSON when null,
                /// rather than appearing as empty objects.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceNoRaceHorse { get; set; }

                /// <summary>
                /// Nested under IncOthThanOwnRaceHorseJSon, so it must be referenced with that
                /// class as a prefix.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {
                    public string SourceDescription { get; set; }
                    /// <summary>
                    /// SourceAmount is a string, unlike the long amounts elsewhere. It is written
                    /// as a JSON string, and any arithmetic on it needs explicit parsing by the
                    /// caller.
                    /// </summary>
                    public string SourceAmount { get; set; }
                }
                /// <summary>
                /// OthersIncJson and its row type OthersIncDtlOSJson are both nested, giving the
                /// qualified name IncOthThanOwnRaceHorseJSon.OthersIncJson.OthersIncDtlOSJson.
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling setting, so a null list follows the
                    /// serializer's defaults rather than being dropped.
                    /// </summary>
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlOSJson
                    {
                        /// <summary>
                        /// Each row holds a free-text nature string and a long amount. Amounts with
                        /// fractions cannot be represented.
                        /// </summary>
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Pairs a long total with an optional NRIOsDTAA block that is dropped when null. The
            /// total is not computed from the block's rows.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {
                public long TotalAmtTaxUsDTAASchOs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }
            }
            /// <summary>
            /// Adds one more object level between IncChargblSplRateOSJSon and the row list. The
            /// rows therefore sit two keys deep, under "NRIOsDTAA" and then "NRIDTAADtlsSchOS".
            /// </summary>
            public class NRIOsDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }
            public partial class NRIDTAADtlsSchOSJSon
            {
                /// <summary>
                /// Each row has a long amount and two free-text strings. Its JSON keys keep the
                /// exact casing of these names, such as "DTAAamt", when written.
                /// </summary>
                public long DTAAamt { get; set; }
                public string NatureOfIncome { get; set; }
                public string CountryName { get; set; }
            }
        }
    }
}
