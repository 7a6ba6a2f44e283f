/*
 * Declares Newtonsoft.Json data shapes nested inside ITR6_23MainJson.ITRJSon for several sections:
 * loss set-off tables, capital-gains wrappers split by date buckets, the 112A and 115AD
 * share-level rows with their totals, VDA transfer rows, and the other-sources income block with
 * its nested DTAA list. The classes hold no logic. A JsonSerializer fills them from JSON and
 * writes them back, so data moves only along the property graph, from parent object to nested
 * object to list element. With default serializer settings, reference properties marked
 * NullValueHandling.Ignore drop out of the output when null, while every long property is always
 * written, so an unset amount goes out as 0. Property names double as JSON keys, so renaming a
 * member changes the wire format.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class CurrYrLossesJSon
            {
                /// <summary>
                /// The JsonProperty name matches the property name, so the attribute's only effect
                /// is NullValueHandling.Ignore. A null InLtcg20Per is left out when serializing,
                /// and a JSON null for it is skipped on reading, which leaves the property at its
                /// current value (null on a new object).
                /// </summary>
                [JsonProperty("InLtcg20Per", NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg20per InLtcg20Per { get; set; }

                /// <summary>
                /// Same null handling as InLtcg20Per. The type Inltcgdtaarate differs from the
                /// property name only by case, and C# treats the two as distinct identifiers.
                /// </summary>
                [JsonProperty("InLtcgDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Inltcgdtaarate InLtcgDTAARate { get; set; }

                /// <summary>
                /// TotLossSetOff and LossRemainSetOff use two classes with the same seven long
                /// fields. Because they are separate types, a value cannot be assigned from one to
                /// the other without copying field by field.
                /// </summary>
                [JsonProperty("TotLossSetOff", NullValueHandling = NullValueHandling.Ignore)]
                public Totlosssetoff TotLossSetOff { get; set; }

                /// <summary>
                /// Omitted from output when null, like the other three references in this class.
                /// When present, all seven of its amounts are written, zeros included.
                /// </summary>
                [JsonProperty("LossRemainSetOff", NullValueHandling = NullValueHandling.Ignore)]
                public Lossremainsetoff LossRemainSetOff { get; set; }
            }

            public partial class Inlosssetoff
            {
                /// <summary>
                /// Holds seven set-off amounts: four named StclSetoff and three named LtclSetOff.
                /// Output keys are the exact property names, so the different capitalisation of
                /// Setoff and SetOff is part of the format and must be kept when renaming or adding
                /// fields.
                /// </summary>
                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }
            }

            public partial class Instcg15per
            {
                /// <summary>
                /// Holds CurrYearIncome and CurrYrCapGain plus one set-off amount for each Stcl
                /// bucket except its own 15Per bucket. The sibling In classes below follow the same
                /// rule, each leaving out the field that matches its own name.
                /// </summary>
                public long CurrYearIncome { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public partial class Instcg30per
            {
                /// <summary>
                /// Here StclSetoff30Per is the one left out. None of the four Instcg classes has
                /// any LtclSetOff field.
                /// </summary>
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public partial class Instcgapprate
            {
                /// <summary>
                /// StclSetoffAppRate is the field left out here.
                /// </summary>
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public partial class Instcgdtaarate
            {
                /// <summary>
                /// StclSetoffDTAARate is the field left out here.
                /// </summary>
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public partial class Inltcg10per
            {
                /// <summary>
                /// The Inltcg classes carry all four StclSetoff fields but only two of the three
                /// LtclSetOff fields. This one drops LtclSetOff10Per.
                /// </summary>
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public partial class Inltcg20per
            {
                /// <summary>
                /// Drops LtclSetOff20Per and keeps the 10Per and DTAARate long-term fields.
                /// </summary>
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public partial class Inltcgdtaarate
            {
                /// <summary>
                /// Drops LtclSetOffDTAARate and keeps the 10Per and 20Per long-term fields.
                /// </summary>
                public long CurrYearIncome { get; set; }

                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long CurrYrCapGain { get; set; }
            }

            public partial class Totlosssetoff
            {
                /// <summary>
                /// Same seven fields, in the same order, as Inlosssetoff and Lossremainsetoff.
                /// These classes compute nothing, so the code that builds the object must fill each
                /// amount itself.
                /// </summary>
                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }
            }

            public partial class Lossremainsetoff
            {
                public long StclSetoff15Per { get; set; }

                public long StclSetoff30Per { get; set; }

                public long StclSetoffAppRate { get; set; }

                public long StclSetoffDTAARate { get; set; }

                public long LtclSetOff10Per { get; set; }

                public long LtclSetOff20Per { get; set; }

                public long LtclSetOffDTAARate { get; set; }
            }
            public partial class AccruOrRecOfCGJSon
            {
                /// <summary>
                /// Seven of this class's eight wrappers are dropped from output when null. Each
                /// wrapper holds only a DateRange, so a wrapper that is present but has a null
                /// DateRange is written as an empty object {}.
                /// </summary>
                [JsonProperty("ShortTermUnder15Per", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder15per ShortTermUnder15Per { get; set; }

                [JsonProperty("ShortTermUnder30Per", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder30per ShortTermUnder30Per { get; set; }

                [JsonProperty("ShortTermUnderAppRate", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderapprate ShortTermUnderAppRate { get; set; }

                [JsonProperty("ShortTermUnderDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }

                [JsonProperty("LongTermUnder10Per", NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder10per LongTermUnder10Per { get; set; }

                [JsonProperty("LongTermUnder20Per", NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder20per LongTermUnder20Per { get; set; }

                [JsonProperty("LongTermUnderDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }

                /// <summary>
                /// Has no JsonProperty attribute, so under default serializer settings it is
                /// written as an explicit null when unset, unlike its siblings. The fully qualified
                /// type names the nested class of the same name declared below.
                /// </summary>
                public ITR6_23MainJson.ITRJSon.VDATrnsfGainsUnder30Per VDATrnsfGainsUnder30Per { get; set; }
            }

            public partial class Shorttermunder15per
            {
                /// <summary>
                /// Each capital-gains wrapper points at its own class: Daterange, or Daterange1
                /// through Daterange7. All eight have the same five long fields, but as distinct
                /// types they cannot be swapped, and a field added to one is not added to the
                /// others.
                /// </summary>
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }

            public partial class Daterange
            {
                /// <summary>
                /// Holds five long buckets, keyed by their property names. A bucket missing from
                /// incoming JSON stays 0, so a missing key and an explicit 0 read back the same.
                /// </summary>
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }

            public partial class Shorttermunder30per
            {
                /// <summary>
                /// Uses Daterange1, not Daterange, even though the shapes match.
                /// </summary>
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }

            public partial class Daterange1
            {
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }

            public partial class Shorttermunderapprate
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }

            public partial class Daterange2
            {
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }

            public partial class Shorttermunderdtaarate
            {
                /// <summary>
                /// Uses Daterange3. As with the others, a null DateRange is left out rather than
                /// written as null.
                /// </summary>
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }

            public partial class Daterange3
            {
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }

            public partial class Longtermunder10per
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange4 DateRange { get; set; }
            }

            public partial class Daterange4
            {
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }

            public partial class Longtermunder20per
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }

            public partial class Daterange5
            {
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }

            public partial class Longtermunderdtaarate
            {
                /// <summary>
                /// Uses Daterange6, the last of the long-term buckets.
                /// </summary>
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }

            public partial class Daterange6
            {
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }

            public partial class VDATrnsfGainsUnder30Per
            {
                /// <summary>
                /// This is the class behind the unattributed VDATrnsfGainsUnder30Per property in
                /// AccruOrRecOfCGJSon. Its own DateRange is still dropped when null.
                /// </summary>
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange7 DateRange { get; set; }
            }

            public partial class Daterange7
            {
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }
            }
            public partial class Schedule112AJSon
            {
                /// <summary>
                /// The detail list is dropped when null, but an empty list is still written as [].
                /// The long totals that follow are independent properties that nothing here derives
                /// from the list, so they can disagree with the row sums unless the caller keeps
                /// them aligned.
                /// </summary>
                [JsonProperty("Schedule112ADtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }

                public long SaleValue112A { get; set; }

                public long CostAcqWithoutIndx112A { get; set; }

                public long AcquisitionCost112A { get; set; }

                public long LTCGBeforelowerB1B2112A { get; set; }

                public long FairMktValueCapAst112A { get; set; }

                public long ExpExclCnctTransfer112A { get; set; }

                public long Deductions112A { get; set; }

                public long Balance112A { get; set; }
            }

            public partial class Schedule112ADtlsJSon
            {
                /// <summary>
                /// Dates and identifiers are plain strings, so the serializer passes any text
                /// through without checking a format.
                /// </summary>
                public string ShareOnOrBefore { get; set; }

                public string ISINCode { get; set; }

                public string ShareUnitName { get; set; }

                /// <summary>
                /// Quantities and per-unit prices are double, while totals such as TotSaleValue are
                /// long. No multiplication or rounding links them here: for 10.5 units at 100.25
                /// the product is 1052.625, but TotSaleValue must be set to a whole number
                /// separately.
                /// </summary>
                public double NumSharesUnits { get; set; }

                public double SalePricePerShareUnit { get; set; }

                public long TotSaleValue { get; set; }

                public long CostAcqWithoutIndx { get; set; }

                /// <summary>
                /// AcquisitionCost is double on each row, but AcquisitionCost112A in the parent is
                /// long. A sum of fractional costs therefore has to become a whole number before it
                /// can be stored there.
                /// </summary>
                public double AcquisitionCost { get; set; }

                public long LTCGBeforelower6and11 { get; set; }

                public double FairMktValuePerShareunit { get; set; }

                public long TotFairMktValueCapAst { get; set; }

                public double ExpExclCnctTransfer { get; set; }

                public long TotalDeductions { get; set; }

                public long Balance { get; set; }
            }

            public partial class Schedule115ADJSon
            {
                /// <summary>
                /// Mirrors Schedule112AJSon field for field, with a 115AD suffix on the totals. The
                /// two schedules are separate types, so a change to one's shape does not carry over
                /// to the other.
                /// </summary>
                [JsonProperty("Schedule115ADDtls", NullValueHandling = NullValueHandling.Ignore)]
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

            public partial class Schedule115ADDtlsJSon
            {
                /// <summary>
                /// Has the same fourteen fields and types as Schedule112ADtlsJSon, including the
                /// mix of double and long amounts.
                /// </summary>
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
            public partial class ScheduleVDAJson
            {
                /// <summary>
                /// The detail list is omitted when null. TotIncCapGain and TotIncBusiness are
                /// separate long totals and are not computed from the rows here.
                /// </summary>
                [JsonProperty("ScheduleVDADtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                public long TotIncCapGain { get; set; }

                public long TotIncBusiness { get; set; }


                public partial class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Both dates are unparsed strings, and HeadUndIncTaxed is free text as well.
                    /// Nothing in these classes checks date format or that acquisition comes before
                    /// transfer.
                    /// </summary>
                    public string DateofAcquisition { get; set; }

                    public string DateofTransfer { get; set; }

                    public string HeadUndIncTaxed { get; set; }

                    /// <summary>
                    /// Here AcquisitionCost is long, unlike the double of the same name in the 112A
                    /// and 115AD rows.
                    /// </summary>
                    public long AcquisitionCost { get; set; }

                    public long ConsidReceived { get; set; }

                    public long IncomeFromVDA { get; set; }
                }
            }

            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Nested objects marked Ignore vanish from output when null. TotOthSrcNoRaceHorse
                /// and IncChargeableFrmOthSrc are long, so they are always written, as 0 when never
                /// set.
                /// </summary>
                [JsonProperty("IncOthThanOwnRaceHorse", NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }

                [JsonProperty("IncFromOwnHorse", NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }

                /// <summary>
                /// The eight dividend and lottery wrappers below each hold one DateRange of the
                /// shared type DateRangeTypeOSJson. This differs from the capital-gains wrappers,
                /// which each have their own Daterange class, so a change to this one type reaches
                /// all eight.
                /// </summary>
                [JsonProperty("DividendIncUs115BBDA", NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                [JsonProperty("IncFrmLottery", NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }

                [JsonProperty("DividendDTAA", NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                [JsonProperty("DividendIncUs115A1ai", NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJSon DividendIncUs115A1ai { get; set; }

                [JsonProperty("DividendIncUs115AC", NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }

                [JsonProperty("DividendIncUs115BBD", NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDJSon DividendIncUs115BBD { get; set; }

                [JsonProperty("DividendIncUs115AD1iDiv", NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }

                /// <summary>
                /// The written key ends in IBd with a capital I, exactly as given here, and differs
                /// in casing from the AD1iDiv key above.
                /// </summary>
                [JsonProperty("DividendIncUs115AD1IBd", NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1IBdJSon DividendIncUs115AD1IBd { get; set; }

                public partial class DividendIncUs115BBDAJson
                {
                    /// <summary>
                    /// A wrapper that is present but has a null DateRange is written as an empty
                    /// object, the same as in the other seven wrappers.
                    /// </summary>
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public partial class IncFrmLotteryJson
                {
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public partial class DividendDTAAJSon
                {
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public partial class DividendIncUs115A1aiJSon
                {
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public partial class DividendIncUs115ACJSon
                {
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public partial class DividendIncUs115BBDJSon
                {
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public partial class DividendIncUs115AD1iDivJSon
                {
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public partial class DividendIncUs115AD1IBdJSon
                {
                    [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }

            public partial class IncOthThanOwnRaceHorseJSon
            {
                /// <summary>
                /// Mixes flat long amounts with nested objects and lists. Nothing in this class
                /// adds the parts up, so totals such as DividendGross, Tot562x or OthersGross hold
                /// whatever the caller sets.
                /// </summary>
                public long GrossIncChrgblTaxAtAppRate { get; set; }

                public long DividendGross { get; set; }

                public long DividendOthThan22e { get; set; }

                public long Dividend22e { get; set; }

                public long InterestGross { get; set; }

                /// <summary>
                /// The five interest lines are independent of InterestGross. For example, setting
                /// IntrstFrmSavingBank to 500 and IntrstFrmTermDeposit to 1500 leaves InterestGross
                /// at 0 unless it is set separately.
                /// </summary>
                public long IntrstFrmSavingBank { get; set; }
                public long IntrstFrmTermDeposit { get; set; }
                public long IntrstFrmIncmTaxRefund { get; set; }
                public long NatofPassThrghIncome { get; set; }
                public long IntrstFrmOthers { get; set; }

                public long RentFromMachPlantBldgs { get; set; }

                public long Tot562x { get; set; }

                public long Aggrtvaluewithoutcons562x { get; set; }

                public long Immovpropwithoutcons562x { get; set; }

                public long Immovpropinadeqcons562x { get; set; }

                public long Anyotherpropwithoutcons562x { get; set; }

                public long Anyotherpropinadeqcons562x { get; set; }

                public long AnyOtherIncome { get; set; }

                /// <summary>
                /// OthersInc is dropped when null, but its inner OthersIncDtls list has no such
                /// attribute.
                /// </summary>
                [JsonProperty("OthersInc", NullValueHandling = NullValueHandling.Ignore)]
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

                public long OthersGross { get; set; }

                /// <summary>
                /// OthersGrossDtls and PTIOthersGrossDtls are dropped when null. An empty list is
                /// still written as [].
                /// </summary>
                [JsonProperty("OthersGrossDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }

                public long PassThrIncOSChrgblSplRate { get; set; }

                [JsonProperty("PTIOthersGrossDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                [JsonProperty("IncChargblSplRateOS", NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }

                /// <summary>
                /// Deductions is a nested object dropped when null. The three long fields after it
                /// are always written.
                /// </summary>
                [JsonProperty("Deductions", NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }

                public long AmtNotDeductibleUs58 { get; set; }

                public long ProfitChargTaxUs59 { get; set; }

                public long BalanceNoRaceHorse { get; set; }

                public partial class PTIOthersGrossDtlsJson
                {
                    public string SourceDescription { get; set; }

                    /// <summary>
                    /// SourceAmount is a string, unlike the long amounts elsewhere. It is written
                    /// as a quoted JSON string, and its content is not checked as a number.
                    /// </summary>
                    public string SourceAmount { get; set; }
                }

                public partial class OthersIncJson
                {
                    /// <summary>
                    /// Has no JsonProperty attribute, so under default serializer settings a null
                    /// list is written as an explicit null rather than left out.
                    /// </summary>
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }

                    public partial class OthersIncDtlOSJson
                    {
                        public string OthNatOfInc { get; set; }

                        public long OthAmount { get; set; }
                    }
                }
            }

            public partial class IncChargblSplRateOSJSon
            {
                /// <summary>
                /// TotalAmtTaxUsDTAASchOs is always written. The NRIOsDTAA wrapper adds one level
                /// before the detail list, so reaching a row means walking
                /// IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS[i], and any step may be null.
                /// </summary>
                public long TotalAmtTaxUsDTAASchOs { get; set; }

                [JsonProperty("NRIOsDTAA", NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }
            }

            public partial class NRIOsDTAAJSon
            {
                [JsonProperty("NRIDTAADtlsSchOS", NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }

            public partial class NRIDTAADtlsSchOSJSon
            {
                /// <summary>
                /// Only DTAAamt and RateAsPerTreaty are numeric. Country, article, section and the
                /// flag are free strings.
                /// </summary>
                public long DTAAamt { get; set; }

                public string NatureOfIncome { get; set; }

                public string CountryName { get; set; }

                public string CountryCodeExcludingIndia { get; set; }

                public string DTAAarticle { get; set; }

                /// <summary>
                /// RateAsPerTreaty is double, so a rate such as 12.5 keeps its fraction, while the
                /// long DTAAamt cannot hold one.
                /// </summary>
                public double RateAsPerTreaty { get; set; }

                /// <summary>
                /// Stored as a string rather than a bool, so any text passes through unchecked.
                /// </summary>
                public string TaxRescertifiedFlag { get; set; }

                public string SecITAct { get; set; }
            }
        }
    }
}
