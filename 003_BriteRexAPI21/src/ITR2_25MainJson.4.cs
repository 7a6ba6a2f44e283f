/*
 * Nested classes that Newtonsoft.Json maps to and from JSON objects, one JSON key per public
 * property under the property's own name. The classes hold data only and compute nothing: every
 * total and balance is written exactly as the caller set it. Reference-typed members marked with
 * NullValueHandling.Ignore are left out of the output while null, and a few ShouldSerialize
 * methods also drop zero or empty values. Value-typed members such as long, bool and double carry
 * no such attribute, so they are written even when they are still 0. On reading, a key that is
 * absent from the JSON leaves its property at the default: 0 for numbers, null for strings, lists
 * and objects.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class CurrYrLossesJson
                {
                    public partial class InStcg20PerJson
                    {
                        /// <summary>
                        /// Each of these long fields defaults to 0, and nothing at attribute level
                        /// stops a 0 from being written, so an unset set-off still shows up in the
                        /// JSON as 0 rather than being left out.
                        /// </summary>
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Follows the pattern of the bucket classes below: a CurrYearIncome, one
                    /// StclSetoff field for each of the other short-term buckets, and
                    /// CurrYrCapGain. No StclSetoff30Per field is declared here, so a JSON key of
                    /// that name is skipped on read and never written.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        /// <summary>
                        /// A long is never null, so this key is written on every serialization, as
                        /// 0 when the caller left it unset.
                        /// </summary>
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                                    public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Same shape as InStcg30PerJson, except that the StclSetoff field left out is
                    /// the one named AppRate and StclSetoff30Per is present instead.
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
                    /// Same shape again, with the DTAARate set-off field left out and all four
                    /// other short-term set-off fields present.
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
                    /// The long-term bucket classes carry all five StclSetoff fields plus
                    /// LtclSetOff fields for the other long-term buckets. In this class, the one
                    /// named for 10Per, the LtclSetOff10Per field is the one left out.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// LtclSetOff fields appear only in the long-term classes; none of the
                        /// short-term bucket classes above declares one, so such keys are ignored
                        /// when reading those objects.
                        /// </summary>
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Mirrors InLtcg10PerJson, but it holds LtclSetOff10Per and leaves out the
                    /// field named for its own 12_5 bucket.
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
                    /// Mirrors the other long-term classes, leaving out LtclSetOff20Per and keeping
                    /// the 10Per, 12_5Per and DTAARate long-term fields.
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
                    /// Long-term DTAA bucket: all five short-term set-off fields plus the 10Per,
                    /// 12_5Per and 20Per long-term fields, with no LtclSetOffDTAARate.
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
                    /// Holds the full set of nine set-off fields, five short-term and four
                    /// long-term, with no CurrYearIncome or CurrYrCapGain. None of them is summed
                    /// from the bucket classes here; the caller supplies the values.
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
                    /// Has exactly the same nine fields as TotLossSetOffJson. The two classes are
                    /// separate types, so an instance of one cannot be assigned where the other is
                    /// expected without copying field by field.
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
                /// Every member is a DateRangeTypeJson marked with NullValueHandling.Ignore, so
                /// only the buckets the caller fills in appear in the JSON. An instance with all
                /// properties null serializes as an empty object {}.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder12_5Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnderDTAARate { get; set; }
                    /// <summary>
                    /// The one key here outside the ShortTerm and LongTerm families; it follows the
                    /// same null-omission rule.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson VDATrnsfGainsUnder30Per { get; set; }
                }
            }

            /// <summary>
            /// The list of detail rows sits alongside eleven long summary fields that are not
            /// derived from the list. If the rows and the totals must agree, the caller has to keep
            /// them in step.
            /// </summary>
            public class Schedule112AJson
            {
                /// <summary>
                /// A null list is left out of the JSON, while an empty list is written as [].
                /// Assign null rather than new List when no rows should appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
                /// <summary>
                /// All of these long fields are written as 0 when unset, even when Schedule112ADtls
                /// is null and left out.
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
                public long TotalBalance112A { get; set; }
            }
            /// <summary>
            /// Same layout as Schedule112AJson with 115AD suffixes, and it reuses the same
            /// detail-row type, Schedule112A115ADTypeJson, so one row type serves both schedules.
            /// </summary>
            public class Schedule115ADJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
            /// A list of detail rows plus a single total, TotIncCapGain, that the class does not
            /// compute from the rows.
            /// </summary>
            public  class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                /// <summary>
                /// Written as 0 when unset, even when the row list is null and therefore left out.
                /// </summary>
                public long TotIncCapGain { get; set; }

                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Both dates are plain strings with no parsing or format check here, so
                    /// whatever text the caller sets is written as is, and null is written as null
                    /// under default settings.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    /// <summary>
                    /// AcquisitionCost, ConsidReceived and IncomeFromVDA are independent fields;
                    /// IncomeFromVDA is not derived from the other two in this class.
                    /// </summary>
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }
            /// <summary>
            /// Groups a nested object for income other than race horses, one for own race horses,
            /// two long totals, and a set of DateRangeTypeJson members. Most reference-typed
            /// members are left out when null.
            /// </summary>
            public class ScheduleOSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// TotOthSrcNoRaceHorse and IncChargeable are set by the caller; neither is summed
                /// from the nested objects.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmOnGames { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDAaiii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1aA { get; set; }
                /// <summary>
                /// Unlike its neighbours this property has no NullValueHandling.Ignore, so under
                /// the serializer's default settings a null value is written as
                /// "DividendIncUs115AC": null instead of being left out.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }
                /// <summary>
                /// Also has no NullValueHandling.Ignore, so under default settings a null NOT89A is
                /// written as a JSON null.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }
                /// <summary>
                /// A long run of long fields with nested lists and objects placed among them. The
                /// numeric fields are always written; the nested members are left out when null.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }

                    public long Dividend22f { get; set; }
                    /// <summary>
                    /// Json.NET calls a public bool ShouldSerialize plus property name method to
                    /// decide whether to write that property. For example, Dividend22f = 0 returns
                    /// false and the key is left out, while Dividend22f = 1500 returns true and
                    /// "Dividend22f": 1500 is written. Reading is unaffected: an absent key leaves
                    /// the field at 0.
                    /// </summary>
                    public bool ShouldSerializeDividend22f()
                    {
                        if (Dividend22f != 0)
                            return (true);
                        return (false);
                    }
                   

                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    /// <summary>
                    /// Typed as long like its neighbours, so the JSON value must be a whole number
                    /// when read.
                    /// </summary>
                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstSec10XIFirstProviso { get; set; }
                    public long IntrstSec10XISecondProviso { get; set; }
                    public long IntrstSec10XIIFirstProviso { get; set; }
                    public long IntrstSec10XIISecondProviso { get; set; }
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// Tot562x is set independently of the five 562x fields that follow; nothing
                    /// here adds them up.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long FamilyPension { get; set; }
                    public long IncomeNotified89AOS { get; set; }

                    /// <summary>
                    /// Left out when null, while an empty list is written as []. The long fields
                    /// around it are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public long IncomeNotifiedOther89AOS { get; set; }
                    public long IncomeNotifiedPrYr89AOS { get; set; }
                    public long AnyOtherIncome { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public long OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                    /// <summary>
                    /// When null the whole Deductions object is left out; the long fields below it
                    /// are still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    /// <summary>
                    /// Same name as the field in IncFromOwnHorseJson, but here there is no
                    /// ShouldSerialize method, so this one is written even when it is 0.
                    /// </summary>
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long Increliefus89AOS { get; set; }
                    public long BalanceNoRaceHorse { get; set; }

                    /// <summary>
                    /// A single-member wrapper whose list is left out when null, so a non-null
                    /// OthersInc with a null list serializes as {}.
                    /// </summary>
                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Holds a row list and two totals that are not computed from the rows.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }

                        /// <summary>
                        /// AssessmentYear is a free string with no format check here; the two
                        /// benefit amounts are longs written as 0 when unset.
                        /// </summary>
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                           
                            public long TaxBenefit { get; set; }
                        }

                    }
                    /// <summary>
                    /// A description and amount pair; a null SourceDescription is written as JSON
                    /// null under default settings.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// Same fields as OthersGrossDtlsJson, kept as a separate type for the
                    /// pass-through list.
                    /// </summary>
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// TotalAmtTaxUsDTAASchOs is always written, and the nested NRIOsDTAA object is
                    /// left out when null.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            /// <summary>
                            /// Mixes strings and doubles. The three rates are double, so fractional
                            /// values such as 12.5 survive the round trip, and an unset rate is
                            /// written as 0.0.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson 
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public String CountryCodeExcludingIndia { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// A double rather than a long, unlike the amount fields; DTAAamt
                                /// stays a whole number.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Returns true only when the flag is neither null nor "". A value
                                /// made only of spaces, such as " ", counts as non-empty and is
                                /// written.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    // don't serialize if Empty
                                    if (!string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return (true);
                                    return (false);
                                }
                                /// <summary>
                                /// ItemNoincl has no ShouldSerialize method and no attribute, so a
                                /// null value is written as JSON null under default settings.
                                /// </summary>
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// TotDeductions is not summed from the five fields above it; the caller
                    /// supplies it.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        public long TotDeductions { get; set; }
                    }
                }
                /// <summary>
                /// Receipts, DeductSec57 and BalanceOwnRaceHorse are always written, while the two
                /// fields with ShouldSerialize methods are left out when 0.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Returns true only for a non-zero value, so 0 leaves the key out and any
                    /// value, negative ones included, such as -200, is written.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return (true);
                        return (false);
                    }

                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same rule as above: ProfitChargTaxUs59 = 0 leaves the key out, and 7500
                    /// writes "ProfitChargTaxUs59": 7500.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return (true);
                        return (false);
                    }
                    /// <summary>
                    /// Not computed from Receipts minus DeductSec57 in this class; written as the
                    /// caller set it, 0 included.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }
                }
            }
            public partial class ScheduleCYLAJson
            {
                /// <summary>
                /// Most keys share the type IncCYLAHeadJson, so each capital-gain bucket has the
                /// same JSON shape, and each is left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }
                /// <summary>
                /// Uses its own type HPJson instead of IncCYLAHeadJson, so its JSON shape can
                /// differ from the other keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJson HP { get; set; }
                /// <summary>
                /// The short-term keys run 15Per, 20Per, 30Per, AppRate and DTAARate, matching the
                /// short-term buckets used elsewhere in this document.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGDTAARate { get; set; }
                /// <summary>
                /// The long-term keys run 10Per, 12_5Per, 20Per and DTAARate, matching the
                /// long-term buckets used elsewhere in this document.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG12_5Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCGDTAARate { get; set; }

                /// <summary>
                /// The last key uses a separate type, OthSrcExclRaceHorseJson, and, like the
                /// others, it is left out when null, so an instance with nothing set serializes as
                /// {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
            }
        }
    }
}
