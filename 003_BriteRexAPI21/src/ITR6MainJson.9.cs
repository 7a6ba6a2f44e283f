/*
 * Declares the object shapes that Newtonsoft.Json maps to and from a nested return document. They
 * form a tree of plain classes nested inside ITR6MainJson.ITRJSon, with no methods and no
 * behaviour beyond property storage. Wrapper classes hold either one nested object or a list, and
 * leaf classes hold long, double and string fields whose JSON keys are the property names
 * themselves, since no JsonProperty here supplies a PropertyName. Object and list references
 * marked NullValueHandling.Ignore are left out of serialized output when null, while every long
 * and double field is always written, as 0 when never set. Nothing here creates child objects, so
 * each nested property stays null until the caller assigns it.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    #region ITR_JSON

   public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// First of seven wrappers, through Longtermunderdtaarate, that each hold one DateRange
            /// object. Each wrapper points at its own type, Daterange through Daterange6, so an
            /// instance of one cannot be assigned to another wrapper even though the fields match.
            /// </summary>
            public class Shorttermunder15per
            {
                /// <summary>
                /// When DateRange is null the whole "DateRange" key is omitted rather than written
                /// as null. Reading JSON that lacks the key leaves it null, so readers must check
                /// it before touching its fields.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.Daterange DateRange { get; set; }
            }

            /// <summary>
            /// Five whole-number buckets serialized under the names shown. They are independent
            /// values: nothing here keeps a total across them or checks their order. Unset buckets
            /// serialize as 0, so an empty range still produces five keys.
            /// </summary>
            public class Daterange
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            public class Shorttermunder30per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.Daterange1 DateRange { get; set; }
            }

            /// <summary>
            /// Same five fields as Daterange but a distinct type, reached only through
            /// Shorttermunder30per.DateRange. A change to the field set has to be repeated in each
            /// of the seven copies to keep the outputs alike.
            /// </summary>
            public class Daterange1
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            public class Shorttermunderapprate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.Daterange2 DateRange { get; set; }
            }

            /// <summary>
            /// Copy used only by Shorttermunderapprate; its JSON keys match Daterange exactly.
            /// </summary>
            public class Daterange2
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            public class Shorttermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.Daterange3 DateRange { get; set; }
            }

            /// <summary>
            /// Copy used only by Shorttermunderdtaarate.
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
            /// Long-term wrappers follow the same one-property pattern, pointing at Daterange4,
            /// Daterange5 and Daterange6.
            /// </summary>
            public class Longtermunder10per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.Daterange4 DateRange { get; set; }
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
                public ITR6MainJson.ITRJSon.Daterange5 DateRange { get; set; }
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
                public ITR6MainJson.ITRJSon.Daterange6 DateRange { get; set; }
            }

            /// <summary>
            /// Last of the seven identical range types, reached only from Longtermunderdtaarate.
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
            /// Pairs a per-line list with summary totals. The totals are plain fields and are not
            /// computed from Schedule112ADtls, so whoever fills the list must also set each total,
            /// or it serializes as 0.
            /// </summary>
            public class Schedule112AJSon
            {
                /// <summary>
                /// A null list is omitted, while an empty list is still written as an empty JSON
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR6MainJson.ITRJSon.Schedule112ADtlsJSon> Schedule112ADtls { get; set; }
                /// <summary>
                /// Each total below is independent of the others and of the list entries.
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
            /// One line of the list. Counts, per-unit prices, AcquisitionCost and
            /// ExpExclCnctTransfer are double, while the totals are long, so the caller must round
            /// when filling a total. For example, 3 units at 10.35 each make 31.05, which has to be
            /// rounded to fit TotSaleValue.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                /// <summary>
                /// These three strings carry no NullValueHandling attribute, so under default
                /// serializer settings a null here is written as null rather than omitted.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                /// <summary>
                /// double allows a fractional unit count such as 2.5.
                /// </summary>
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
            /// Same layout as Schedule112AJSon, with each total suffixed 115AD. The two classes are
            /// separate, so neither's totals draw on the other's list.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR6MainJson.ITRJSon.Schedule115ADDtlsJSon> Schedule115ADDtls { get; set; }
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
            /// Field-for-field copy of Schedule112ADtlsJSon kept as its own type, so lines cannot
            /// be moved between the two lists without copying each field.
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


            #region ScheduleOS
            /// <summary>
            /// Holds the two income groups as objects beside their long totals.
            /// TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are stored values, not sums taken
            /// from IncOthThanOwnRaceHorse or IncFromOwnHorse, so they must be kept consistent by
            /// whoever fills them.
            /// </summary>
            public class ScheduleOSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleOSJSon.IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleOSJSon.DividendDTAAJSon DividendDTAA { get; set; }

                /// <summary>
                /// These three nested wrappers each hold one DateRange of the shared
                /// DateRangeTypeOSJson type. The seven wrappers above instead each have their own
                /// Daterange copy.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class IncFrmLotteryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.DateRangeTypeOSJson  DateRange { get; set; }
                }

                public class DividendDTAAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }
            }
            /// <summary>
            /// A flat run of long amounts with four nested parts. Breakdowns such as
            /// DividendOthThan22e and Dividend22e sit beside DividendGross with no code tying them
            /// together, so gross figures are not recomputed when a part is assigned.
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
                /// Tot562x and the five fields after it are independent longs. Setting
                /// Immovpropwithoutcons562x to 500 leaves Tot562x at whatever it was, 0 if never
                /// set.
                /// </summary>
                public long Tot562x { get; set; }
                public long Aggrtvaluewithoutcons562x { get; set; }
                public long Immovpropwithoutcons562x { get; set; }
                public long Immovpropinadeqcons562x { get; set; }
                public long Anyotherpropwithoutcons562x { get; set; }
                public long Anyotherpropinadeqcons562x { get; set; }
                public long AnyOtherIncome { get; set; }
                /// <summary>
                /// The list sits one level down inside OthersIncJSon. A null OthersInc and an
                /// OthersInc with a null list give different output: no key at all versus
                /// "OthersInc": {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.OthersIncJSon OthersInc { get; set; }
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
                /// OthersGross is a single stored amount next to OthersGrossDtls; adding an entry
                /// to the list does not change it.
                /// </summary>
                public long OthersGross { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR6MainJson.ITRJSon.OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                public long PassThrIncOSChrgblSplRate { get; set; }
                /// <summary>
                /// Uses the nested PTIOthersGrossDtlsJson, not OthersGrossDtlsJSon. The two look
                /// alike but differ in SourceAmount's type.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR6MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon.PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.DeductionsJSon Deductions { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceNoRaceHorse { get; set; }

                /// <summary>
                /// SourceAmount is a string here, so it is written as a JSON string such as "1500",
                /// where OthersGrossDtlsJSon writes the number 1500.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {
                    public string SourceDescription { get; set; }
                    public string SourceAmount { get; set; }
                }
            }

            /// <summary>
            /// Holds only a list, so with the list null the object serializes as an empty JSON
            /// object.
            /// </summary>
            public class OthersIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR6MainJson.ITRJSon.OthersIncDtlsJSon> OthersIncDtls { get; set; }
            }

            /// <summary>
            /// One pair of free text and a whole amount. OthAmount defaults to 0 and is always
            /// written.
            /// </summary>
            public class OthersIncDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                public long OthAmount { get; set; }
            }

            /// <summary>
            /// TotalAmtTaxUsDTAASchOs is stored, not summed from NRIOsDTAA's entries.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {
                public long TotalAmtTaxUsDTAASchOs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.NRIOsDTAAJSon NRIOsDTAA { get; set; }
            }

            public class NRIOsDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR6MainJson.ITRJSon.NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }

            /// <summary>
            /// Mixes a long amount, double rates and string codes. RateAsPerTreaty, RateAsPerITAct
            /// and ApplicableRate are three separate stored values, so this code does not pick
            /// ApplicableRate from the other two. TaxRescertifiedFlag is a string, not a bool, so
            /// its JSON form is whatever text is set.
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
            /// TotDeductions is a plain field. Setting Expenses to 100 and Depreciation to 50 still
            /// leaves it at 0 until it is assigned.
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
            /// SourceAmount is a long here, written as a JSON number; compare
            /// PTIOthersGrossDtlsJson.
            /// </summary>
            public class OthersGrossDtlsJSon
            {
                public string SourceDescription { get; set; }
                public long SourceAmount { get; set; }
            }

            /// <summary>
            /// BalanceOwnRaceHorse is stored, not derived from Receipts and the deduction fields.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }
                public long DeductSec57 { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                public long BalanceOwnRaceHorse { get; set; }
            }
            #endregion
            #region ScheduleCYLA
            /// <summary>
            /// Every property is an optional object. The four business entries use the nested
            /// BusIncCYLAJson, HP uses IncCYLAHPJson and OthSrcExclRaceHorseLottery uses the nested
            /// IncCYLAOSJson, each with four fields. The STCG and LTCG entries, ProfitFrmRaceHorse
            /// and IncOSDTAA share the one-field IncCYLAJSon.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.TotalCurYrJSon TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.HPCYLAJSon HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.ProfGainUs115BJSon ProfGainUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.SpeculationIncomeJSon SpeculationIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.STCG15PerJSon STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.STCG30PerJSon STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.STCGAppRateJSon STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.STCGDTAARateJSon STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.LTCG10PerJSon LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.LTCG20PerJSon LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.LTCGDTAARateJSon LTCGDTAARate { get; set; }
                /// <summary>
                /// Names the nested ScheduleCYLAJSon.OthSrcExclRaceHorseLotteryJSon explicitly. A
                /// same-named class also sits directly under ITRJSon with a one-field IncCYLA, and
                /// the two are not interchangeable.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncOSDTAAJSon IncOSDTAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.TotalLossSetOffJSon TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.LossRemAftSetOffJSon LossRemAftSetOff { get; set; }

                /// <summary>
                /// The four business wrappers below differ only in name; each holds one
                /// BusIncCYLAJson.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.BusIncCYLAJson IncCYLA { get; set; }
                }

                public class BusProfExclSpecProfJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.BusIncCYLAJson IncCYLA { get; set; }
                }

                public class SpeculationIncomeJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.BusIncCYLAJson IncCYLA { get; set; }
                }

                public class SpecifiedBusIncomeJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.BusIncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// IncOfCurYrAfterSetOff is stored, not computed from the other three. It stays 0
                /// until the caller sets it, whatever the income and set-off fields hold.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                public class HPCYLAJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.IncCYLAHPJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Has BusLossSetoff where BusIncCYLAJson has HPlossCurYrSetoff. JSON keys follow
                /// the property names, so the two head types produce different key sets.
                /// </summary>
                public class IncCYLAHPJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                public class OthSrcExclRaceHorseLotteryJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6MainJson.ITRJSon.ScheduleCYLAJSon.IncCYLAOSJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Third four-field variant: it has HPlossCurYrSetoff and BusLossSetoff, with no
                /// OthSrcLossNoRaceHorseSetoff key.
                /// </summary>
                public class IncCYLAOSJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }

            /// <summary>
            /// Three stored totals, not summed from the per-head set-off fields in
            /// ScheduleCYLAJSon.
            /// </summary>
            public class TotalCurYrJSon
            {
                public long TotHPlossCurYr { get; set; }
                public long TotBusLoss { get; set; }
                public long TotOthSrcLossNoRaceHorse { get; set; }
            }

            /// <summary>
            /// First of ten wrappers, through IncOSDTAAJSon, that each hold one IncCYLA of the
            /// shared IncCYLAJSon type. A change to IncCYLAJSon changes the output of all ten.
            /// </summary>
            public class STCG15PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCG30PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCGAppRateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCGDTAARateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCG10PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCG20PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class LTCGDTAARateJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            /// <summary>
            /// Top-level twin of the nested ScheduleCYLAJSon.OthSrcExclRaceHorseLotteryJSon.
            /// ScheduleCYLAJSon's property of that name does not use this one; this one's IncCYLA
            /// carries only the single field of IncCYLAJSon.
            /// </summary>
            public class OthSrcExclRaceHorseLotteryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class ProfitFrmRaceHorseJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public class IncOSDTAAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6MainJson.ITRJSon.IncCYLAJSon IncCYLA { get; set; }
            }

            public partial class IncCYLAJSon
            {
                /// <summary>
                /// Only IncOfCurYrUnderThatHead is declared here. As a long it is written as 0 when
                /// unset, so any IncCYLA object that is present always emits this key.
                /// </summary>
                public long IncOfCurYrUnderThatHead { get; set; }	
            }
            #endregion
        }
    }

    #endregion
}
