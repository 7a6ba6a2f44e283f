/*
 * Declares plain data classes that Newtonsoft.Json turns into, and reads from, the nested objects
 * of a return's JSON payload. They cover date-range buckets for gains, the 112A and 115AD
 * share-sale schedules, the VDA schedule, the other-sources schedule with its dividend and lottery
 * sub-objects, and part of the CYLA schedule. No JsonProperty here gives a different name, so each
 * property name becomes its JSON key unchanged. Object and list properties mostly carry
 * NullValueHandling.Ignore, so an unset branch is left out rather than written as null. Totals sit
 * beside their detail lists as separate values, and nothing here computes one from the other.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {

            /// <summary>
            /// Wrapper whose only content is one DateRange object. With DateRange left null, new
            /// Shorttermunder20per() serializes as {}.
            /// </summary>
            public class Shorttermunder20per
            {
                /// <summary>
                /// With Ignore, a null DateRange is dropped from the output, and a JSON null read
                /// back leaves the property unset. Setting DateRange = new Daterange {
                /// Up16Of3To31Of3 = 500 } yields {"DateRange":{"Up16Of3To31Of3":500}}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }

            public partial class Daterange
            {
                /// <summary>
                /// The only bucket declared for this type in this file. It is a long, so with
                /// default settings it is always written, as 0 when never assigned.
                /// Shorttermunder20per and Longtermunder12_5per both use this type, so adding a
                /// member here changes both outputs.
                /// </summary>
                public long Up16Of3To31Of3 { get; set; }
            }





            /// <summary>
            /// Same single-DateRange shape as Shorttermunder20per, but it points at the five-bucket
            /// Daterange1.
            /// </summary>
            public class Shorttermunder30per
            {
                /// <summary>
                /// Omitted from the output when null, so an empty wrapper serializes as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }

            /// <summary>
            /// Five long buckets whose names are used verbatim as JSON keys. Renaming a property
            /// therefore renames the key the reader on the other side must accept.
            /// </summary>
            public class Daterange1
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                /// <summary>
                /// This key also appears in Daterange, so that single-bucket type and this one
                /// agree on the name of the last bucket.
                /// </summary>
                public long Up16Of3To31Of3 { get; set; }
            }


            //=========================Adhoc Changes Line No 43-47=======================================


            public class Shorttermunderapprate
            {
                /// <summary>
                /// Dropped from the JSON when null; the wrapper then carries no keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }

            /// <summary>
            /// Has the same five members as Daterange1 but is a separate type. Changing one does
            /// not alter the JSON written for the other wrapper.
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
            /// Another single-DateRange wrapper; it differs from its siblings only in its class
            /// name and the Daterange type it uses.
            /// </summary>
            public class Shorttermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }

            /// <summary>
            /// Five-bucket shape identical to Daterange2, kept as its own type.
            /// </summary>
            public class Daterange3
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }

            }

            //======================Adhoc Changes Line.53-58====================================

            public class Longtermunder10per
            {
                /// <summary>
                /// A null DateRange is skipped on output, the same as in every other wrapper in
                /// this file.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange4 DateRange { get; set; }
            }

            /// <summary>
            /// Five long buckets; any bucket left unassigned serializes as 0 rather than being
            /// omitted.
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
            /// Unlike most long-term wrappers here, this one reuses the single-bucket Daterange
            /// type. Its JSON therefore carries only Up16Of3To31Of3.
            /// </summary>
            public class Longtermunder12_5per
            {
                /// <summary>
                /// Ignored when null, so a wrapper built without a range writes {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }

            }

            /// <summary>
            /// Single-DateRange wrapper that uses the five-bucket Daterange5.
            /// </summary>
            public class Longtermunder20per
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }

            /// <summary>
            /// Same five keys as the other numbered Daterange types; the values are whole numbers
            /// held as long.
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
            /// Wrapper over Daterange6, with the same null-omission rule as its siblings.
            /// </summary>
            public class Longtermunderdtaarate
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }

            /// <summary>
            /// Five long buckets; assigning one bucket does not clear or default the others, which
            /// stay 0.
            /// </summary>
            public class Daterange6
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            //=============================== End===========================================

            public class VDATrnsfGainsUnder30Per
            {
                /// <summary>
                /// A null DateRange is left out of the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Daterange7 DateRange { get; set; }
            }

            /// <summary>
            /// Five-bucket shape for the VDA-transfer wrapper; its keys match those of Daterange1
            /// through Daterange6.
            /// </summary>
            public class Daterange7
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }



            //================================================================================================
            //====================Up V-59 - SCHEDULE 112.A====================================================
            //===============================================================================================



            public class Schedule112AJSon
            {
                /// <summary>
                /// A null detail list is omitted from the output; an empty list is still written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }
                /// <summary>
                /// The schedule-level figures from here down are stored values. These classes never
                /// sum or check them against the Schedule112ADtls rows, so whatever fills the
                /// object has to keep them consistent.
                /// </summary>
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
                /// <summary>
                /// Held independently of the three Balance fields above; no code here derives it
                /// from them.
                /// </summary>
                public long TotalBalance112A { get; set; }

            }

            /// <summary>
            /// One row of the 112A detail list. Text fields are strings, per-unit quantities and
            /// prices are double, and most totals are long.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                /// <summary>
                /// Stored as a free string with no converter attached, so its content and format
                /// pass through exactly as set.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                public string ShareTransferredOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                /// <summary>
                /// Double, so fractional unit counts such as 10.5 survive serialization.
                /// </summary>
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                /// <summary>
                /// A whole-number total held as long. Nothing here multiplies NumSharesUnits by
                /// SalePricePerShareUnit to produce it.
                /// </summary>
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                /// <summary>
                /// This total is double, unlike the long totals around it, so a value like 1234.5
                /// is written with its fraction.
                /// </summary>
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelower6and11 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                /// <summary>
                /// Per-row result kept as a plain long; the class does no arithmetic to fill it.
                /// </summary>
                public long Balance { get; set; }
            }




            //====================================================================
            //======================Up 60 - Schedule 115.AD=======================
            //===================================================================




            public class Schedule115ADJSon
            {
                /// <summary>
                /// Skipped on output when null; an empty list still appears as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJSon> Schedule115ADDtls { get; set; }
                /// <summary>
                /// Schedule-level total stored beside the detail list. No code in the class
                /// computes it from the rows.
                /// </summary>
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
            /// Row type with exactly the same members and JSON keys as Schedule112ADtlsJSon,
            /// declared as a separate class.
            /// </summary>
            public class Schedule115ADDtlsJSon
            {
                public string ShareOnOrBefore { get; set; }
                public string ShareTransferredOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                /// <summary>
                /// Long total per row; the double inputs above are not combined into it here.
                /// </summary>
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



            //==============================================================
            //======================Schedule VDA============================
            //==============================================================


            public class ScheduleVDAJson
            {
                /// <summary>
                /// Omitted when null. Rows are of the nested type, so code outside this class
                /// refers to it as ScheduleVDAJson.ScheduleVDADtlsJson.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                /// <summary>
                /// Plain long value, written even when 0. It is not derived from the detail rows.
                /// </summary>
                public long TotIncCapGain { get; set; }

                public long TotIncBusiness { get; set; }

                /// <summary>
                /// Nested inside ScheduleVDAJson, so its full name includes the parent class.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// The two dates are strings with no converter, so the payload carries whatever
                    /// text is assigned.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    /// <summary>
                    /// Amounts in this row are whole numbers stored as long.
                    /// </summary>
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }


            //============================================================
            // SCHEDULE OS -----------------------------------------------
            //================================================================


            public class ScheduleOSJSon
            {
                /// <summary>
                /// Dropped when null, so the other-sources branch can be omitted entirely.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// Stored total with no link in code to IncOthThanOwnRaceHorse; the caller sets
                /// both.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                /// <summary>
                /// Another stored long, always written, as 0 when unassigned.
                /// </summary>
                public long IncChargeableFrmOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }

                /// <summary>
                /// Each dividend, lottery and games property below is an optional object holding
                /// one DateRangeTypeOSJson. Any left null is left out of the JSON.
                /// </summary>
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
                /// <summary>
                /// Last of the optional dividend sub-objects; like the others it is omitted when
                /// null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }


                ///======================================= New Added Below ===========================

                public class DividendIncUs115BBDAJson
                {
                    /// <summary>
                    /// Every nested class in this group has this one Ignore-marked DateRange
                    /// property, so an instance with no range serializes as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Same single-DateRange shape as the dividend classes, nested inside
                /// ScheduleOSJSon.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class IncFrmOnGamesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Nested class whose full name is ScheduleOSJSon.DividendDTAAJSon; its only
                /// content is one DateRange.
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
            /// Detail object for ScheduleOSJSon.IncOthThanOwnRaceHorse. Gross totals and their
            /// parts are separate long fields that nothing here reconciles.
            /// </summary>
            public class IncOthThanOwnRaceHorseJSon
            {
                /// <summary>
                /// Long fields default to 0 and are always written, so an unset figure appears as 0
                /// in the output.
                /// </summary>
                public long GrossIncChrgblTaxAtAppRate { get; set; }
                public long DividendGross { get; set; }
                public long DividendOthThan22e { get; set; }
                public long Dividend22e { get; set; }
                public long Dividend22f { get; set; }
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
                public long SumRecdPrYrBusTRU562xii { get; set; }
                public long AnyOtherIncome { get; set; }
                /// <summary>
                /// The only nested object among the income lines; it is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// Stored value written alongside the breakdown fields; not computed from them.
                /// </summary>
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
                /// <summary>
                /// Stored total, independent of OthersGrossDtls below.
                /// </summary>
                public long OthersGross { get; set; }
                /// <summary>
                /// A null list is skipped; each row holds a description and a long amount.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                /// <summary>
                /// Plain long total kept separately from PTIOthersGrossDtls.
                /// </summary>
                public long PassThrIncOSChrgblSplRate { get; set; }
                /// <summary>
                /// Omitted when null; rows use the PTIOthersGrossDtlsJson type nested below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                /// <summary>
                /// Optional object, dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                /// <summary>
                /// Optional deductions object, omitted when null. AmtNotDeductibleUs58 and the
                /// fields after it are not derived from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                /// <summary>
                /// Final stored figure for this object; nothing here subtracts the deductions to
                /// produce it.
                /// </summary>
                public long BalanceNoRaceHorse { get; set; }



                /// <summary>
                /// Nested in IncOthThanOwnRaceHorseJSon, so its full name includes that parent.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {
                    public string SourceDescription { get; set; }
                    /// <summary>
                    /// Declared as string, so the amount is written as a JSON string.
                    /// OthersGrossDtlsJSon.SourceAmount, by contrast, is a long and is written as a
                    /// number.
                    /// </summary>
                    public string SourceAmount { get; set; }
                }



                //=============================== SOS started ==========================

                public class OthersIncJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so with default serializer
                    /// settings a null list is written as "OthersIncDtls": null rather than
                    /// omitted.
                    /// </summary>
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// Row type nested two levels deep, reached as
                    /// IncOthThanOwnRaceHorseJSon.OthersIncJson.OthersIncDtlOSJson.
                    /// </summary>
                    public class OthersIncDtlOSJson
                    {
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Whole-number amount; always written, as 0 when unset.
                        /// </summary>
                        public long OthAmount { get; set; }
                    }

                }
            }


            /// <summary>
            /// Pairs a stored total with optional per-treaty detail rows.
            /// </summary>
            public class IncChargblSplRateOSJSon
            {

                /// <summary>
                /// Not summed from the NRIOsDTAA rows; it is set independently.
                /// </summary>
                public long TotalAmtTaxUsDTAASchOs { get; set; }

                /// <summary>
                /// Omitted when null, leaving only the total in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRIOsDTAAJSon NRIOsDTAA { get; set; }

            }

            /// <summary>
            /// Wrapper that adds one level of nesting around the treaty detail list.
            /// </summary>
            public class NRIOsDTAAJSon
            {
                /// <summary>
                /// A null list is skipped; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
            }

            /// <summary>
            /// One treaty row. Rates are double so fractional percentages keep their decimals,
            /// while the amount is a long.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon
            {
                /// <summary>
                /// Whole-number amount for the row.
                /// </summary>
                public long DTAAamt { get; set; }
                public string NatureOfIncome { get; set; }
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string DTAAarticle { get; set; }
                /// <summary>
                /// A double, so a value such as 7.5 is kept exactly as entered.
                /// </summary>
                public double RateAsPerTreaty { get; set; }
                /// <summary>
                /// Stored as a string; the class does not restrict which values it may hold.
                /// </summary>
                public string TaxRescertifiedFlag { get; set; }
                public string SecITAct { get; set; }
                public double RateAsPerITAct { get; set; }
                /// <summary>
                /// A separate stored rate; nothing here chooses it from RateAsPerTreaty or
                /// RateAsPerITAct.
                /// </summary>
                public double ApplicableRate { get; set; }
            }

            /// <summary>
            /// Deduction figures, each a long written even when 0.
            /// </summary>
            public class DeductionsJSon
            {
                public long Expenses { get; set; }
                public long Depreciation { get; set; }
                public long UsrIntExp57 { get; set; }
                public long IntExp57 { get; set; }
                /// <summary>
                /// Stored total that is not summed from the four fields above.
                /// </summary>
                public long TotDeductions { get; set; }
            }

            /// <summary>
            /// Row for IncOthThanOwnRaceHorseJSon.OthersGrossDtls, with a numeric amount.
            /// </summary>
            public class OthersGrossDtlsJSon
            {
                public string SourceDescription { get; set; }
                /// <summary>
                /// A long, so it is written as a JSON number; the PTI row's SourceAmount is written
                /// as a string.
                /// </summary>
                public long SourceAmount { get; set; }
            }

            /// <summary>
            /// Figures for ScheduleOSJSon.IncFromOwnHorse, each a plain long.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }
                public long DeductSec57 { get; set; }
                public long AmtNotDeductibleUs58 { get; set; }
                public long ProfitChargTaxUs59 { get; set; }
                /// <summary>
                /// Stored result; the class does not derive it from Receipts and the deduction
                /// fields.
                /// </summary>
                public long BalanceOwnRaceHorse { get; set; }
            }

            //=========================================================================
            //================================= CYLA =================================
            //-------------------------------------------------------------------------

            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// The only string member in this part of the class. Whether it is written is
                /// decided by ShouldSerializeCYLAEditFlag rather than by an attribute.
                /// </summary>
                public string CYLAEditFlag { get; set; }

                /// <summary>
                /// Newtonsoft calls a public bool method named ShouldSerialize followed by the
                /// property name before writing that property. It writes the property only when
                /// this returns true.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    // Null and "" both give false, so the key is left out of the output. Any
                    // non-empty value, such as "A", is written.
                    if (string.IsNullOrEmpty(CYLAEditFlag))
                        return false;
                    return true;
                }

                /// <summary>
                /// Each section object below is omitted when null, so only the sections that are
                /// assigned appear in the CYLA JSON.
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


                /// <summary>
                /// The capital-gains sections follow the same rule: a null section is left out of
                /// the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG15PerJSon STCG15Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG20PerJSon STCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG30PerJSon STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGAppRateJSon STCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGDTAARateJSon STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG10PerJSon LTCG10Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG12_5PerJSon LTCG12_5Per { get; set; }

                /// <summary>
                /// Last section in this part of the class; like the rest, it is skipped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG20PerJSon LTCG20Per { get; set; }
            }
        }
    }
}
