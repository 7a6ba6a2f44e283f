/*
 * Declares plain data classes, nested inside ITRJSon, that Newtonsoft.Json turns into and reads
 * back from the JSON return document: capital-gain set-off rows, per-bucket date-range breakdowns,
 * share-level schedules and other-source income. The classes hold no behavior and compute nothing.
 * A caller builds the tree by creating objects and assigning properties, then hands the root to
 * the serializer, or gets the same tree back from deserialization. Object and list properties
 * marked NullValueHandling.Ignore are left out of the output while null. The long and double
 * properties are value types, so they are always present and default to zero.
 */
using BriteRex.API21;
using System.Collections.Generic;
using System.Security.Cryptography;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Serialization;
using System.Security.Cryptography.X509Certificates;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;


namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class Inlosssetoff
            {
                /// <summary>
                /// Set-off columns in this part of Inlosssetoff, one long per rate bucket. Unlike
                /// Totlosssetoff and Lossremainsetoff, which carry all seven columns, this part
                /// declares no StclSetoff15Per.
                /// </summary>
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }

            }
            /// <summary>
            /// Row for the 15Per short-term bucket. Its StclSetoff columns name only the other
            /// three short-term buckets (30Per, AppRate, DTAARate) and never its own. Each sibling
            /// In* row follows the same rule, so adding a new bucket means adding its column to
            /// every row except that bucket's own.
            /// </summary>
            public class Instcg15per
            {

                /// <summary>
                /// A plain long with no attribute. Under default serializer settings it is written
                /// even when zero, so zero cannot signal that the field was left unfilled.
                /// </summary>
                public long CurrYearIncome { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                /// <summary>
                /// This value is stored, not computed. The class keeps no link between it and
                /// CurrYearIncome or the set-off columns, so any total must be worked out by the
                /// code that fills the row.
                /// </summary>
                public long CurrYrCapGain { get; set; }


            }
            /// <summary>
            /// Row for the 30Per short-term bucket. It mirrors Instcg15per, except that
            /// StclSetoff15Per takes the place of its own 30Per column.
            /// </summary>
            public class Instcg30per
            {

                public long CurrYearIncome { get; set; }
                /// <summary>
                /// The property name must match the JSON key exactly unless a contract resolver
                /// elsewhere changes it. Renaming the property changes the key that is read and
                /// written.
                /// </summary>
                public long StclSetoff15Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }


            }
            /// <summary>
            /// Row for the AppRate short-term bucket. Its set-off columns are 15Per, 30Per and
            /// DTAARate, with no AppRate column.
            /// </summary>
            public class Instcgapprate
            {

                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }


            }
            /// <summary>
            /// Row for the DTAARate short-term bucket. Its set-off columns are 15Per, 30Per and
            /// AppRate.
            /// </summary>
            public class Instcgdtaarate
            {

                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long CurrYrCapGain { get; set; }


            }
            /// <summary>
            /// Long-term row for the 10Per bucket. It takes all four short-term set-off columns
            /// plus the two other long-term ones (20Per, DTAARate), which gives eight members
            /// against five in the short-term rows.
            /// </summary>
            public class Inltcg10per
            {

                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }


            }
            /// <summary>
            /// Long-term row for the 20Per bucket. It carries all four short-term columns, and
            /// LtclSetOff10Per and LtclSetOffDTAARate in place of its own.
            /// </summary>
            public class Inltcg20per
            {

                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }
                public long CurrYrCapGain { get; set; }


            }
            /// <summary>
            /// Long-term row for the DTAARate bucket. It has all four short-term columns plus
            /// LtclSetOff10Per and LtclSetOff20Per.
            /// </summary>
            public class Inltcgdtaarate
            {
                public long CurrYearIncome { get; set; }
                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long CurrYrCapGain { get; set; }
            }
            /// <summary>
            /// Holds all seven set-off columns, one per bucket, under the same names the row
            /// classes use. A column total can therefore be matched to its rows by property name.
            /// Nothing here sums the rows, so the filler must keep these totals consistent.
            /// </summary>
            public class Totlosssetoff
            {

                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }


            }
            /// <summary>
            /// Same seven-column shape as Totlosssetoff. The class enforces no relation between
            /// remaining and total amounts.
            /// </summary>
            public class Lossremainsetoff
            {

                public long StclSetoff15Per { get; set; }
                public long StclSetoff30Per { get; set; }
                public long StclSetoffAppRate { get; set; }
                public long StclSetoffDTAARate { get; set; }
                public long LtclSetOff10Per { get; set; }
                public long LtclSetOff20Per { get; set; }
                public long LtclSetOffDTAARate { get; set; }


            }
            /// <summary>
            /// Seven bucket properties, each wrapping its own date-range type. Because every one
            /// ignores null, a bucket left unassigned disappears from the JSON instead of appearing
            /// with zeros.
            /// </summary>
            public class AccruOrRecOfCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder15per ShortTermUnder15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder30per ShortTermUnder30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderapprate ShortTermUnderAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder10per LongTermUnder10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder20per LongTermUnder20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }
            }
            /// <summary>
            /// A wrapper with a single DateRange property. It exists so the JSON nests the columns
            /// as bucket, then DateRange, then the columns. If DateRange is null the wrapper
            /// serializes as an empty object.
            /// </summary>
            public class Shorttermunder15per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }
            /// <summary>
            /// Five long columns, one for each consecutive range that its name spells out.
            /// Daterange1 through Daterange6 repeat the same five names as separate types, so any
            /// change of columns must be made in all seven classes.
            /// </summary>
            public class Daterange
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// The wrapper for the 30Per short-term bucket. It uses Daterange1, which has the same
            /// shape as Daterange.
            /// </summary>
            public class Shorttermunder30per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }
            /// <summary>
            /// Same five columns as Daterange. The separate type gives each bucket its own class
            /// without changing the JSON shape.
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
            /// The wrapper for the AppRate short-term bucket, backed by Daterange2.
            /// </summary>
            public class Shorttermunderapprate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }
            public class Daterange2
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// The wrapper for the DTAARate short-term bucket, backed by Daterange3.
            /// </summary>
            public class Shorttermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }
            public class Daterange3
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// The wrapper for the 10Per long-term bucket, backed by Daterange4.
            /// </summary>
            public class Longtermunder10per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange4 DateRange { get; set; }
            }
            public class Daterange4
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// The wrapper for the 20Per long-term bucket, backed by Daterange5.
            /// </summary>
            public class Longtermunder20per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }
            public class Daterange5
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// The wrapper for the DTAARate long-term bucket, backed by Daterange6.
            /// </summary>
            public class Longtermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }
            public class Daterange6
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// Holds a list of per-security detail rows plus schedule-level totals. The totals are
            /// separate longs and are not derived from the list, so the filler must keep them in
            /// step with the rows. A null list is omitted from the JSON, while an empty list is
            /// written as [].
            /// </summary>
            public class Schedule112AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }
                /// <summary>
                /// The totals are whole-number longs, while some detail columns are doubles.
                /// Rounding of fractional detail amounts has to happen before they are summed into
                /// these fields.
                /// </summary>
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }
            }
            /// <summary>
            /// One security line. Counts, per-unit prices and a few costs are doubles, and the row
            /// totals are longs. For example, 3 units at 12.5 give 37.5, which TotSaleValue cannot
            /// hold, so the filler must round it.
            /// </summary>
            public class Schedule112ADtlsJSon
            {

                /// <summary>
                /// A free-form string with no format check. Whatever the caller puts here is
                /// written unchanged.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                /// <summary>
                /// A plain string. This class applies no length or pattern check.
                /// </summary>
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                /// <summary>
                /// A double, while CostAcqWithoutIndx beside it is a long. The two cost fields
                /// therefore serialize as different JSON number forms.
                /// </summary>
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelower6and11 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }
            }
            /// <summary>
            /// Same shape as Schedule112AJSon, with 115AD suffixes on the totals. The two classes
            /// are kept separate, so a column change must be made in both.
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
            }
            /// <summary>
            /// The member list is identical to Schedule112ADtlsJSon, including the double/long
            /// split between per-unit values and totals.
            /// </summary>
            public class Schedule115ADDtlsJSon
            {

                public string ShareOnOrBefore { get; set; }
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
            /// Groups the other-source sections. Its eight dividend and lottery wrapper classes are
            /// nested inside it, so those property types resolve to the nested declarations. The
            /// two long totals are always written. The nested sections drop out when null.
            /// </summary>
            public class ScheduleOSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// A stored total. Nothing here adds it up from IncOthThanOwnRaceHorse.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                /// <summary>
                /// Also stored rather than computed. The filler must derive it from the race-horse
                /// and non-race-horse parts.
                /// </summary>
                public long IncChargeableFrmOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJSon DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDJSon DividendIncUs115BBD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1IBdJSon DividendIncUs115AD1IBd { get; set; }
                /// <summary>
                /// Each of the eight nested wrappers holds only a DateRange of the shared
                /// DateRangeTypeOSJson type. This differs from the capital-gain buckets, which each
                /// get their own Daterange class.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class IncFrmLotteryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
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
            /// A flat set of long income columns with a few nested parts: other income, gross
            /// detail lists, special-rate income and deductions. None of the sub-items is added
            /// into the gross or total fields by this class.
            /// </summary>
            public class IncOthThanOwnRaceHorseJSon
            {
                public long GrossIncChrgblTaxAtAppRate { get; set; }
                public long DividendGross { get; set; }
                public long DividendOthThan22e { get; set; }
                public long Dividend22e { get; set; }
                public long InterestGross { get; set; }
                public long IntrstFrmSavingBank { get; set; }
                public long IntrstFrmTermDeposit { get; set; }
                public long IntrstFrmIncmTaxRefund { get; set; }
                public long NatofPassThrghIncome { get; set; }
                public long IntrstFrmOthers { get; set; }
                public long RentFromMachPlantBldgs { get; set; }
                /// <summary>
                /// Tot562x sits beside five 562x item columns. No rule here ties the total to the
                /// items.
                /// </summary>
                public long Tot562x { get; set; }
                public long Aggrtvaluewithoutcons562x { get; set; }
                public long Immovpropwithoutcons562x { get; set; }
                public long Immovpropinadeqcons562x { get; set; }
                public long Anyotherpropwithoutcons562x { get; set; }
                public long Anyotherpropinadeqcons562x { get; set; }
                public long AnyOtherIncome { get; set; }
                /// <summary>
                /// Omitted when null. When it is set, its inner list is written even if that list
                /// is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long IncChargeableSpecialRates { get; set; }
                public long LtryPzzlChrgblUs115BB { get; set; }
                public long IncChrgblUs115BBE { get; set; }
                public long CashCreditsUs68 { get; set; }
                public long UnExplndInvstmntsUs69 { get; set; }
                public long UnExplndMoneyUs69A { get; set; }
                public long UnDsclsdInvstmntsUs69B { get; set; }
                public long UnExplndExpndtrUs69C { get; set; }
                public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                /// <summary>
                /// OthersGross and the OthersGrossDtls list are independent. The list can be null
                /// or empty while OthersGross is nonzero.
                /// </summary>
                public long OthersGross { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                /// <summary>
                /// Paired with PTIOthersGrossDtls, whose amounts are strings. Any sum that produces
                /// this long must parse those strings first.
                /// </summary>
                public long PassThrIncOSChrgblSplRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }
                /// <summary>
                /// AmtNotDeductibleUs58, ProfitChargTaxUs59 and BalanceNoRaceHorse are stored
                /// values. The class does not derive the balance from gross income and deductions.
                /// </summary>
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceNoRaceHorse { get; set; }


                /// <summary>
                /// SourceAmount is a string here, so it serializes as a JSON string.
                /// OthersGrossDtlsJSon instead uses a long, which serializes as a number.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {
                    public string SourceDescription { get; set; }
                    public string SourceAmount { get; set; }
                }
                /// <summary>
                /// OthersIncDtls has no NullValueHandling attribute. Under default settings a null
                /// list is therefore written as null rather than omitted, while an empty list gives
                /// [].
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlOSJson
                    {
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// A long amount, so a fractional value cannot be stored here.
                        /// </summary>
                        public long OthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// One long total plus an optional treaty block, which is left out when null.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {
                public long TotalAmtTaxUsDTAASchOs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }
            }
            /// <summary>
            /// A wrapper for the treaty detail list. A null list is omitted, and an empty list
            /// serializes as [].
            /// </summary>
            public class NRIOsDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }
            /// <summary>
            /// One treaty line. Rates are doubles, amounts and the country code are longs, and
            /// names, article and flag are strings. No member is validated against another.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon
            {
                public long DTAAamt { get; set; }
                public string NatureOfIncome { get; set; }
                public string CountryName { get; set; }
                /// <summary>
                /// Numeric, so it is written as a JSON number.
                /// </summary>
                public long CountryCodeExcludingIndia { get; set; }
                public string DTAAarticle { get; set; }
                public double RateAsPerTreaty { get; set; }
                /// <summary>
                /// A string flag with no fixed set of values enforced in this class.
                /// </summary>
                public string TaxRescertifiedFlag { get; set; }
                public string SecITAct { get; set; }
                public double RateAsPerITAct { get; set; }
                /// <summary>
                /// Stored separately from RateAsPerTreaty and RateAsPerITAct. The class does not
                /// choose between the two rates.
                /// </summary>
                public double ApplicableRate { get; set; }

            }

            /// <summary>
            /// Four deduction columns plus TotDeductions. The total is not computed from them, so a
            /// change to any column needs the total updated by the filler.
            /// </summary>
            public class DeductionsJSon
            {
                public long Expenses { get; set; }
                public long Depreciation { get; set; }
                public long UsrIntExp57 { get; set; }
                public long IntExp57 { get; set; }
                public long TotDeductions { get; set; }
            }
            public class OthersGrossDtlsJSon
            {
                public string SourceDescription { get; set; }
                /// <summary>
                /// A long here, unlike the string SourceAmount in PTIOthersGrossDtlsJson.
                /// </summary>
                public long SourceAmount { get; set; }
            }
            /// <summary>
            /// Shares the names AmtNotDeductibleUs58 and ProfitChargTaxUs59 with
            /// IncOthThanOwnRaceHorseJSon. The values are separate and are not linked.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }
                public long DeductSec57 { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                /// <summary>
                /// A stored balance. Nothing here subtracts DeductSec57 from Receipts.
                /// </summary>
                public long BalanceOwnRaceHorse { get; set; }


            }
            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// Every section of ScheduleCYLAJSon ignores null, so an unassigned income head is
                /// omitted from the JSON entirely instead of showing zero columns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJSon TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPCYLAJSon HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }
                /// <summary>
                /// Omitted when null, like the other heads. Assigning an empty object writes the
                /// head with whatever defaults its type holds.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculationIncomeJSon SpeculationIncome { get; set; }
                /// <summary>
                /// The last section. Like the others, it is only written once an object is
                /// assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }
            }
        }
    }
}
