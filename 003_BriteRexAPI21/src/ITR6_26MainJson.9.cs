/*
 * Defines nested data classes that Newtonsoft.Json maps to and from a JSON document, with one
 * class per JSON object and one property per member, each keyed by its C# name because no property
 * here sets a JSON name. Parents hold child objects or lists of children, so the object graph a
 * caller builds mirrors the JSON tree: schedule classes hold per-head sections, which hold shared
 * leaf shapes such as IncCYLAJSon. Every object- and list-typed member except OthersIncDtls
 * carries NullValueHandling.Ignore, so an unset section is left out of the output instead of being
 * written as null. Long and double members are value types, so they are written with whatever they
 * hold, 0 if never set, under default serializer settings. Two string flags are dropped through
 * Newtonsoft's ShouldSerialize naming convention when null or empty, and nothing here computes or
 * checks any figure.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Xml.Schema;
using System.Data.OleDb;
using System.Collections.Generic;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Windows;
using BriteRex.API21;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {


        public partial class ITRJSon
        {



            public partial class ScheduleOSJSon
            {


                /// <summary>
                /// Each dividend member below is a separate nested class, but every one holds only
                /// a DateRange, so they share one JSON shape. They differ only in the key under
                /// which the range appears; a null member produces no key at all.
                /// </summary>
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
                /// DividendDTAAJSon resolves to the class nested in ScheduleOSJSon just below,
                /// since C# looks up nested types in the enclosing class first.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }


                /// <summary>
                /// DividendIncUs115BBDAJson, IncFrmLotteryJson and IncFrmOnGamesJson have the same
                /// single DateRange shape as the dividend classes, but no property of
                /// ScheduleOSJSon here has any of these types.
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

                public class IncFrmOnGamesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }


                /// <summary>
                /// Single-member wrapper: serializes as an object whose only key is DateRange, or
                /// as an empty object if DateRange is null, because Ignore drops the null member
                /// but not the wrapper.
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
            /// Flat record of figures for one JSON object, mostly long amounts plus a few optional
            /// nested sections and detail lists. No member is computed from another, so totals such
            /// as Tot562x or BalanceNoRaceHorse hold only what the caller assigns.
            /// </summary>
            public class IncOthThanOwnRaceHorseJSon
            {


                /// <summary>
                /// Plain long members have no attribute, so a member missing from input JSON stays
                /// 0 after deserializing, and 0 is written back out under default serializer
                /// settings instead of being omitted.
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
                /// OthersInc is omitted when null; once set, its OthersIncDtls list has no Ignore
                /// attribute, so a null list inside it is written as null under default settings.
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
                /// A null list is dropped from the output, while an empty list is still written, as
                /// "OthersGrossDtls": []. Elements use the ITRJSon-level OthersGrossDtlsJSon, whose
                /// SourceAmount is a long.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }

                public long PassThrIncOSChrgblSplRate { get; set; }



                /// <summary>
                /// Elements use the nested PTIOthersGrossDtlsJson, whose SourceAmount is a string,
                /// so these amounts are written as quoted JSON strings rather than numbers, unlike
                /// OthersGrossDtls.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                /// <summary>
                /// IncChargblSplRateOSJSon and DeductionsJSon resolve to the ITRJSon-level classes
                /// below, because IncOthThanOwnRaceHorseJSon nests no type by those names.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsJSon Deductions { get; set; }

                public long AmtNotDeductibleUs58 { get; set; }

                public long ProfitChargTaxUs59 { get; set; }

                /// <summary>
                /// Written with whatever value the caller assigned; the class does not derive it
                /// from the deductions or the other amounts.
                /// </summary>
                public long BalanceNoRaceHorse { get; set; }


                /// <summary>
                /// Nested here, so code outside IncOthThanOwnRaceHorseJSon must qualify it through
                /// that class.
                /// </summary>
                public class PTIOthersGrossDtlsJson
                {

                    public string SourceDescription { get; set; }

                    /// <summary>
                    /// Declared as string: a JSON number on input may be accepted as its text by
                    /// Newtonsoft, but output always carries quotes.
                    /// </summary>
                    public string SourceAmount { get; set; }
                }

                /// <summary>
                /// Wraps a list in its own object, so the JSON reads OthersInc: { OthersIncDtls: [
                /// ... ] } rather than a bare array.
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlOSJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlOSJson
                    {
                        public string OthNatOfInc { get; set; }

                        /// <summary>
                        /// Long amount, unlike OthNatOfInc, which is free text with no attribute
                        /// and so is written as null when unset under default settings.
                        /// </summary>
                        public long OthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Nests the DTAA detail list two levels down: IncChargblSplRateOS, then NRIOsDTAA,
            /// then the NRIDTAADtlsSchOS array of rows.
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
            /// One row of the DTAA detail list. Amount is a long, rates are doubles and the
            /// remaining members are strings that are written as null when unset under default
            /// settings.
            /// </summary>
            public class NRIDTAADtlsSchOSJSon
            {
                public long DTAAamt { get; set; }

                public string NatureOfIncome { get; set; }

                public string CountryName { get; set; }

                public string CountryCodeExcludingIndia { get; set; }

                public string DTAAarticle { get; set; }

                /// <summary>
                /// The three rate members are independent doubles; ApplicableRate is not derived
                /// here from RateAsPerTreaty or RateAsPerITAct, so the caller sets each one.
                /// Doubles are written with a fractional part, e.g. 10 becomes 10.0.
                /// </summary>
                public double RateAsPerTreaty { get; set; }

                /// <summary>
                /// Stored as a string, not a bool, so whatever text the caller puts here is passed
                /// through to the JSON unchanged.
                /// </summary>
                public string TaxRescertifiedFlag { get; set; }

                public string SecITAct { get; set; }

                public double RateAsPerITAct { get; set; }

                public double ApplicableRate { get; set; }
            }

            /// <summary>
            /// TotDeductions is a plain stored value; Expenses, Depreciation and the two interest
            /// members are not summed into it here.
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
                /// Long, whereas the same-named member of PTIOthersGrossDtlsJson is a string; the
                /// two classes are not interchangeable in JSON.
                /// </summary>
                public long SourceAmount { get; set; }
            }

            /// <summary>
            /// All five amounts are plain longs, so the object always serializes with every key
            /// present, each 0 when unset.
            /// </summary>
            public class IncFromOwnHorseJSon
            {
                public long Receipts { get; set; }

                public long DeductSec57 { get; set; }

                public long AmtNotDeductibleUs58 { get; set; }

                public long ProfitChargTaxUs59 { get; set; }

                public long BalanceOwnRaceHorse { get; set; }
            }

            /// <summary>
            /// Groups one section per income head under fixed keys such as HP and STCG20Per, plus
            /// TotalCurYr totals before the heads and TotalLossSetOff and LossRemAftSetOff after
            /// them. Newtonsoft writes properties in declaration order by default, so reordering
            /// these members changes the output order.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                //CYLAEditFlag

                public string CYLAEditFlag { get; set; }
                /// <summary>
                /// Newtonsoft calls a public bool method named ShouldSerialize plus the property
                /// name before writing that property. Here null or "" return false and the key is
                /// omitted; any other text, even a single space, returns true and is written.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    if (String.IsNullOrEmpty(CYLAEditFlag))
                        return false;
                    else
                        return true;
                }



                /// <summary>
                /// TotalCurYrJSon and the STCG, LTCG, ProfitFrmRaceHorse, IncOSDTAA and total-loss
                /// types resolve to ITRJSon-level classes, since ScheduleCYLAJSon nests none of
                /// those names.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJSon TotalCurYr { get; set; }



                /// <summary>
                /// HP resolves to the nested HPCYLAJSon, whose IncCYLA row has BusLossSetoff and
                /// OthSrcLossNoRaceHorseSetoff but no HPlossCurYrSetoff.
                /// </summary>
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
                public STCG20PerJSon STCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCG30PerJSon STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGAppRateJSon STCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STCGDTAARateJSon STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG12_5PerJSon LTCG12_5Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCGDTAARateJSon LTCGDTAARate { get; set; }

                /// <summary>
                /// Two classes named OthSrcExclRaceHorseLotteryJSon exist; this property binds to
                /// the one nested in ScheduleCYLAJSon, whose IncCYLA row lacks
                /// OthSrcLossNoRaceHorseSetoff. Moving or deleting the nested class would silently
                /// rebind it to the ITRJSon-level class with a five-member row.
                /// </summary>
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
                /// The four business-head wrappers share BusIncCYLAJson, so their rows carry
                /// HPlossCurYrSetoff and OthSrcLossNoRaceHorseSetoff but no BusLossSetoff key.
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
                /// Four longs with no relation enforced between them; IncOfCurYrAfterSetOff is
                /// stored as given, not computed from the other three.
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
                    public IncCYLAHPJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Row used only through HPCYLAJSon here; it has its own key set, so it cannot be
                /// swapped for IncCYLAJSon without changing the JSON.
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
                    public IncCYLAOSJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Counterpart row for the nested OthSrcExclRaceHorseLotteryJSon, carrying
                /// house-property and business set-offs only.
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
            /// Three independent longs written as a single object; they are not summed from the
            /// per-head rows.
            /// </summary>
            public class TotalCurYrJSon
            {
                public long TotHPlossCurYr { get; set; }

                public long TotBusLoss { get; set; }

                public long TotOthSrcLossNoRaceHorse { get; set; }
            }

            /// <summary>
            /// STCG15PerJSon, LTCG10PerJSon and LTCG20PerJSon share the IncCYLA wrapper shape, but
            /// no property of ScheduleCYLAJSon here refers to them.
            /// </summary>
            public class STCG15PerJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAJSon IncCYLA { get; set; }
            }

            public class STCG20PerJSon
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

            public class LTCG12_5PerJSon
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
            /// ITRJSon-level class of the same name as the one nested in ScheduleCYLAJSon; code
            /// outside that class that writes the bare name gets this one.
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
            /// Widest row shape, with all three set-off columns. It is shared by every
            /// ITRJSon-level wrapper, so changing a member here changes the JSON of all of them at
            /// once.
            /// </summary>
            public class IncCYLAJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }

                public long HPlossCurYrSetoff { get; set; }

                public long BusLossSetoff { get; set; }

                public long OthSrcLossNoRaceHorseSetoff { get; set; }

                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Totals object written as given; values are not checked against the per-head set-off
            /// rows.
            /// </summary>
            public class TotalLossSetOffJSon
            {
                public long TotHPlossCurYrSetoff { get; set; }

                public long TotBusLossSetoff { get; set; }

                public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
            }

            /// <summary>
            /// Balances after set-off, stored independently of TotalCurYrJSon and
            /// TotalLossSetOffJSon; the class does not subtract one from the other.
            /// </summary>
            public class LossRemAftSetOffJSon
            {
                public long BalHPlossCurYrAftSetoff { get; set; }

                public long BalBusLossAftSetoff { get; set; }

                public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
            }

            public partial class ScheduleBFLAJSon
            {
                //BFLAEditFlag

                public string BFLAEditFlag { get; set; }
                /// <summary>
                /// Same ShouldSerialize convention as in ScheduleCYLAJSon: a null or empty
                /// BFLAEditFlag is left out of the JSON, and any other text is written.
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    if (String.IsNullOrEmpty(BFLAEditFlag))
                        return false;
                    else
                        return true;
                }


                /// <summary>
                /// Each head section below is dropped from the output when null, so a caller sets
                /// only the heads it fills and the rest produce no keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HP1JSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Busprofexclspecprof1JSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Profgainus115b2JSon ProfGainUs115B { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Speculationincome1JSon SpeculationIncome { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Specifiedbusincome1JSon SpecifiedBusIncome { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg20per1Json STCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcg30per1JSon STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgapprate1JSon STCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }

                /// <summary>
                /// The JSON key is LTCG12_5Per, the property name itself, including its underscore.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg12_5per1JSon LTCG12_5Per { get; set; }
            }
        }
    }
}
