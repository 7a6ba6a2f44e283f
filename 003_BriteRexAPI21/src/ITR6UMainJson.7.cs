/*
 * Declares plain data classes, nested inside ITR6UMainJson.ITRJSon, that Newtonsoft.Json turns
 * into JSON and reads back from it. They hold amounts and text only and contain no logic, so any
 * total or derived figure in them must be filled in by the caller. With the default contract
 * resolver each JSON key is the C# property name, so renaming a property changes the JSON output.
 * Under default serializer settings, reference-typed members marked with NullValueHandling.Ignore
 * are left out of the output when null, while long members are always written and stay 0 when
 * their key is absent from the input. Several classes repeat the same shape under distinct types,
 * so a change to one does not reach its copies.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class Inltcg10per
            {
                /// <summary>
                /// Every member here is a long, so an amount never assigned is written as 0 and a
                /// missing key reads back as 0; the JSON cannot tell an absent set-off from a zero
                /// one.
                /// </summary>
                public long StclSetoff15Per { get; set; }
                


                public long StclSetoff30Per { get; set; }
                


                public long StclSetoffAppRate { get; set; }
                


                public long StclSetoffDTAARate { get; set; }
                


                public long LtclSetOff20Per { get; set; }
                


                public long LtclSetOffDTAARate { get; set; }
                


                /// <summary>
                /// Stored as assigned; nothing in this class derives it from the set-off columns
                /// above, so whoever fills the object must keep it consistent with them.
                /// </summary>
                public long CurrYrCapGain { get; set; }
                


            }

            /// <summary>
            /// Carries CurrYearIncome and the four Stcl columns, plus long-term set-offs only from
            /// LtclSetOff10Per and LtclSetOffDTAARate; it declares no LtclSetOff20Per.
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
            /// Has LtclSetOff10Per and LtclSetOff20Per but no LtclSetOffDTAARate, so code that maps
            /// these classes by property name has to allow for the column each one lacks.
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
            /// Holds seven long loss columns with the same names as Lossremainsetoff; the two are
            /// separate types, so a column added to one is not added to the other.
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
            /// Nothing here computes these remaining amounts from Totlosssetoff or the Inltcg
            /// classes; values are kept exactly as assigned.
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
            /// Groups seven buckets, four short-term and three long-term, each a wrapper around a
            /// single DateRange object. Every bucket is skipped when null, so a return that fills
            /// only some buckets emits only those keys.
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
            /// The wrapper adds one JSON nesting level: the five period amounts sit under a
            /// DateRange key inside this object, not directly under the bucket key.
            /// </summary>
            public class Shorttermunder15per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }

            /// <summary>
            /// Five long period amounts. Daterange through Daterange6 declare the same five
            /// properties but are distinct types, so an instance of one cannot be assigned to a
            /// wrapper expecting another, and copying between them has to go field by field.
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
            /// Same wrapper layout as Shorttermunder15per, but bound to Daterange1.
            /// </summary>
            public class Shorttermunder30per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }

            public class Daterange1
            {
                public long Upto15Of6 { get; set; }
                


                public long Up16Of6To15Of9 { get; set; }
                


                public long Up16Of9To15Of12 { get; set; }
                


                public long Up16Of12To15Of3 { get; set; }
                


                public long Up16Of3To31Of3 { get; set; }
                


            }

            /// <summary>
            /// Same wrapper layout again, bound to Daterange2.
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
            /// Same wrapper layout, bound to Daterange3.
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
            /// The long-term wrappers follow the same pattern, each bound to its own Daterange4,
            /// Daterange5 or Daterange6 type.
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
            /// Pairs a row list with eight long totals. The totals are independent properties;
            /// nothing here sums Schedule112ADtls into them, so after rows are edited the caller
            /// must recompute the totals or the output will carry rows and totals that disagree.
            /// </summary>
            public class Schedule112AJSon
            {
                /// <summary>
                /// Skipped when null, but an empty list is not null and is written as an empty JSON
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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

            /// <summary>
            /// One row per holding. The per-unit figures, AcquisitionCost and ExpExclCnctTransfer
            /// are double while the totals are long; moving a value from a double field to a long
            /// one needs an explicit conversion, and a plain cast truncates toward zero, so 1234.99
            /// becomes 1234.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                /// <summary>
                /// String members carry no null-handling attribute, so under default settings an
                /// unset value is written as JSON null rather than omitted.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                


                public string ISINCode { get; set; }
                


                public string ShareUnitName { get; set; }
                


                /// <summary>
                /// A double, so a fractional unit count such as 12.5 can be held.
                /// </summary>
                public double NumSharesUnits { get; set; }
                


                public double SalePricePerShareUnit { get; set; }
                


                public long TotSaleValue { get; set; }
                


                public long CostAcqWithoutIndx { get; set; }
                


                public double AcquisitionCost { get; set; }
                


                /// <summary>
                /// This and the other long totals in the row are stored apart from the double
                /// inputs, so the caller decides how fractional results are rounded before
                /// assigning them.
                /// </summary>
                public long LTCGBeforelower6and11 { get; set; }
                


                public double FairMktValuePerShareunit { get; set; }
                


                public long TotFairMktValueCapAst { get; set; }
                


                public double ExpExclCnctTransfer { get; set; }
                


                public long TotalDeductions { get; set; }
                


                public long Balance { get; set; }
                

            }

            /// <summary>
            /// Same layout as Schedule112AJSon, with 115AD-suffixed totals and its own row type.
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
            /// Repeats Schedule112ADtlsJSon member for member, but the two types cannot be assigned
            /// to each other, so rows move between the lists only by copying each field.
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
            /// Combines the non-race-horse block, the own-race-horse block and three date-range
            /// groups. TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are plain stored longs; no
            /// code here derives them from the nested objects.
            /// </summary>
            public class ScheduleOSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }

                public long TotOthSrcNoRaceHorse { get; set; }
                

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }

                public long IncChargeableFrmOthSrc { get; set; }
                

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }


                /// <summary>
                /// Each of the three nested classes wraps a DateRangeTypeOSJson under a DateRange
                /// key. Nesting them inside ScheduleOSJSon only changes their C# names, such as
                /// ScheduleOSJSon.DividendIncUs115BBDAJson, not the JSON shape.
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
            }

            /// <summary>
            /// Gross amounts and their breakdowns are independent longs: DividendGross is not
            /// computed from DividendOthThan22e and Dividend22e, nor Tot562x from the four 562x
            /// fields, so each must be set by the caller.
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
                


                public long Tot562x { get; set; }
                


                public long Aggrtvaluewithoutcons562x { get; set; }
                


                public long Immovpropwithoutcons562x { get; set; }
                


                public long Immovpropinadeqcons562x { get; set; }
                


                public long Anyotherpropwithoutcons562x { get; set; }
                


                public long Anyotherpropinadeqcons562x { get; set; }
                


                public long AnyOtherIncome { get; set; }
                

                /// <summary>
                /// OthersInc, OthersGrossDtls and PTIOthersGrossDtls hold separate detail rows with
                /// different element types; each is omitted from output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }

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
                

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }

                public long PassThrIncOSChrgblSplRate { get; set; }
                

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }

                /// <summary>
                /// AmtNotDeductibleUs58 and ProfitChargTaxUs59 also appear on IncFromOwnHorseJSon;
                /// they are separate properties on separate objects and nothing here links them.
                /// </summary>
                public long AmtNotDeductibleUs58 { get; set; }

                public long ProfitChargTaxUs59 { get; set; }


                public long BalanceNoRaceHorse { get; set; }


                /// <summary>
                /// Nested inside IncOthThanOwnRaceHorseJSon, so its C# name is
                /// IncOthThanOwnRaceHorseJSon.PTIOthersGrossDtlsJson.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {
                    public string SourceDescription { get; set; }
                    


                    /// <summary>
                    /// Declared as string, unlike the long SourceAmount on OthersGrossDtlsJSon, so
                    /// the amount is written as a JSON string such as "1500" and must be parsed
                    /// before any arithmetic.
                    /// </summary>
                    public string SourceAmount { get; set; }
                    

                }
            }

            public class OthersIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }

            }

            /// <summary>
            /// One described amount per row; OthNatOfInc is free text with no null-handling
            /// attribute.
            /// </summary>
            public class OthersIncDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                


                public long OthAmount { get; set; }
                

            }

            /// <summary>
            /// TotalAmtTaxUsDTAASchOs is stored independently of the rows inside NRIOsDTAA; nothing
            /// here adds them up.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {
                public long TotalAmtTaxUsDTAASchOs { get; set; }
                

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }

            }

            public class NRIOsDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }

            }

            /// <summary>
            /// Rates are doubles and the amount is a long; ApplicableRate is a separate stored
            /// value, not derived here from RateAsPerTreaty or RateAsPerITAct. TaxRescertifiedFlag
            /// is a string, so whatever flag text the caller sets is written verbatim.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon
            {
                public long DTAAamt { get; set; }
                


                public string NatureOfIncome { get; set; }
                


                public string CountryName { get; set; }
                


                public string CountryCode { get; set; }
                


                public string DTAAarticle { get; set; }
                


                public double RateAsPerTreaty { get; set; }
                


                public string TaxRescertifiedFlag { get; set; }
                


                public string SecITAct { get; set; }
                


                public double RateAsPerITAct { get; set; }
                


                public double ApplicableRate { get; set; }
                

            }

            /// <summary>
            /// TotDeductions is stored, not computed: with Expenses 100, Depreciation 50 and
            /// IntExp57 20 it still reads 0 until the caller assigns 170. UsrIntExp57 and IntExp57
            /// are two separate properties.
            /// </summary>
            public class DeductionsJSon
            {
                public long Expenses { get; set; }
                


                public long Depreciation { get; set; }
                


                public long UsrIntExp57 { get; set; }

                public long IntExp57 { get; set; }


                public long TotDeductions { get; set; }

            }

            /// <summary>
            /// Uses the same key names as PTIOthersGrossDtlsJson, but SourceAmount is numeric here,
            /// so the two row types put differently typed JSON values under the same key.
            /// </summary>
            public class OthersGrossDtlsJSon
            {
                public string SourceDescription { get; set; }
                


                public long SourceAmount { get; set; }
                

            }

            /// <summary>
            /// All five amounts are independent longs; BalanceOwnRaceHorse is not derived from
            /// Receipts and DeductSec57 here.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }
                


                public long DeductSec57 { get; set; }
                

                public long AmtNotDeductibleUs58 { get; set; }


                public long ProfitChargTaxUs59 { get; set; }


                public long BalanceOwnRaceHorse { get; set; }

            }

            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// Every member of this set-off table is an object marked to be skipped when null,
                /// so a row that is never assigned disappears from the output instead of appearing
                /// as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJSon TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPCYLAJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculationIncomeJSon SpeculationIncome { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }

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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJSon IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }

                /// <summary>
                /// ProfGainUs115BJSon, BusProfExclSpecProfJSon, SpeculationIncomeJSon and
                /// SpecifiedBusIncomeJSon all wrap the same BusIncCYLAJson type under an IncCYLA
                /// key, so a property added to BusIncCYLAJson shows up in all four rows.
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
                /// Holds the income of a head and two set-off amounts beside the after-set-off
                /// figure; IncOfCurYrAfterSetOff is stored as assigned and never computed here from
                /// the other three.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    


                    public long HPlossCurYrSetoff { get; set; }
                    


                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    

                    public long IncOfCurYrAfterSetOff { get; set; }

                }

                /// <summary>
                /// Uses IncCYLAHPJson rather than BusIncCYLAJson, so the IncCYLA key in this row
                /// has a different shape, with BusLossSetoff in place of HPlossCurYrSetoff and
                /// OthSrcLossNoRaceHorseSetoff.
                /// </summary>
                public class HPCYLAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAHPJson IncCYLA { get; set; }
                }



                public partial class IncCYLAHPJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    


                    public long BusLossSetoff { get; set; }

                }

            }

        }
    }
}
