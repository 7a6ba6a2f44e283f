/*
 * Declares nested data classes that Newtonsoft.Json maps to and from a JSON document, grouped by
 * schedule: per-row share details, rows of one schedule with their totals, an income breakdown
 * with many optional sub-objects, and two loss-adjustment tables keyed by income head. The classes
 * hold values only and compute nothing; every total is stored as given, not derived from the rows
 * beside it. No property carries a JSON name, so each property name is written as the key exactly
 * as spelled. Renaming a property therefore changes the JSON key, while renaming a class or moving
 * its nesting does not. Output is trimmed in two ways: ShouldSerialize methods and
 * NullValueHandling.Ignore attributes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule115ADJson
                {
                    public partial class Schedule115ADDtlsJson
                    {
                        /// <summary>
                        /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus a
                        /// property name before writing that property. Here NumSharesUnits is left
                        /// out only when it equals exactly zero, so a negative count is still
                        /// written. The check runs only on serialization; reading JSON without the
                        /// key leaves the property at its default.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            if (this.NumSharesUnits != 0)
                                return true;
                            else
                                return false;
                        }


                        /// <summary>
                        /// Per-unit prices and costs in this class are double, so they keep
                        /// fractions, while the totals are Int64 and hold whole numbers only.
                        /// </summary>
                        public double SalePricePerShareUnit { get; set; }


                        public Int64 TotSaleValue { get; set; }


                        public Int64 CostAcqWithoutIndx { get; set; }


                        /// <summary>
                        /// The same key, AcquisitionCost, is double here but Int64 in the VDA
                        /// detail rows, so a fractional value fits this class and not that one.
                        /// </summary>
                        public double AcquisitionCost { get; set; }


                        public Int64 LTCGBeforelower6and11 { get; set; }


                        /// <summary>
                        /// The lowercase u in "unit" is written as spelled. On reading,
                        /// Newtonsoft.Json falls back to a case-insensitive match, so input with a
                        /// capital U still binds.
                        /// </summary>
                        public double FairMktValuePerShareunit { get; set; }


                        public Int64 TotFairMktValueCapAst { get; set; }


                        public double ExpExclCnctTransfer { get; set; }


                        public Int64 TotalDeductions { get; set; }


                        public Int64 Balance { get; set; }


                    }
                }

                /// <summary>
                /// Holds a list of rows plus two totals. The class has no code tying the totals to
                /// the rows, so whoever fills it must keep them in step.
                /// </summary>
                public class ScheduleVDAJson
                {
                    /// <summary>
                    /// With Ignore, a null list drops the key entirely. An empty list is not null,
                    /// so it is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                    /// <summary>
                    /// This Int64 total is always written, since a value type can't be null; an
                    /// unset total goes out as 0.
                    /// </summary>
                    public Int64 TotIncCapGain { get; set; }


                    public Int64 TotIncBusiness { get; set; }


                    public class ScheduleVDADtlsJson
                    {

                        /// <summary>
                        /// Both dates are plain strings, so no date parsing or format check happens
                        /// here and the text passes through unchanged.
                        /// </summary>
                        public string DateofAcquisition { get; set; }


                        public string DateofTransfer { get; set; }


                        public string HeadUndIncTaxed { get; set; }


                        public Int64 AcquisitionCost { get; set; }


                        public Int64 ConsidReceived { get; set; }


                        public Int64 IncomeFromVDA { get; set; }



                    }
                }

                /// <summary>
                /// Most sub-objects here carry Ignore, so a null one drops its key. The nested
                /// classes define the shapes of those sub-objects.
                /// </summary>
                public class ScheduleOSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }

                    public Int64 TotOthSrcNoRaceHorse { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }

                    public Int64 IncChargeableFrmOthSrc { get; set; }


                    /// <summary>
                    /// This property has no attribute, unlike most of its neighbours, so a null
                    /// value follows the serializer's own null setting rather than always being
                    /// dropped.
                    /// </summary>
                    public IncFrmLotteryJson IncFrmLottery { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmOnGamesJson IncFrmOnGames { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }


                    /// <summary>
                    /// A flat set of Int64 amounts plus a few optional objects and lists. Group
                    /// amounts such as DividendGross, InterestGross and Tot562x sit next to their
                    /// parts, but nothing here adds them up.
                    /// </summary>
                    public class IncOthThanOwnRaceHorseJson
                    {
                        public Int64 GrossIncChrgblTaxAtAppRate { get; set; }


                        public Int64 DividendGross { get; set; }


                        public Int64 DividendOthThan22e { get; set; }


                        public Int64 Dividend22e { get; set; }


                        public Int64 Dividend22f { get; set; }


                        public Int64 InterestGross { get; set; }


                        public Int64 IntrstFrmSavingBank { get; set; }


                        public Int64 IntrstFrmTermDeposit { get; set; }


                        public Int64 IntrstFrmIncmTaxRefund { get; set; }


                        public Int64 NatofPassThrghIncome { get; set; }


                        public Int64 IntrstFrmOthers { get; set; }


                        public Int64 RentFromMachPlantBldgs { get; set; }


                        /// <summary>
                        /// Tot562x is stored independently of the five 562x fields that follow.
                        /// Changing one of those fields leaves this total as it was.
                        /// </summary>
                        public Int64 Tot562x { get; set; }


                        public Int64 Aggrtvaluewithoutcons562x { get; set; }


                        public Int64 Immovpropwithoutcons562x { get; set; }


                        public Int64 Immovpropinadeqcons562x { get; set; }


                        public Int64 Anyotherpropwithoutcons562x { get; set; }


                        public Int64 Anyotherpropinadeqcons562x { get; set; }


                        public Int64 SumRecdPrYrBusTRU562xii { get; set; }


                        public Int64 AnyOtherIncome { get; set; }

                        /// <summary>
                        /// This property and the lists below are omitted when null, which keeps
                        /// absent detail blocks out of the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }

                        public Int64 IncChargeableSpecialRates { get; set; }


                        public Int64 LtryPzzlChrgblUs115BB { get; set; }


                        public Int64 IncChrgblUs115BBE { get; set; }


                        public Int64 IncChrgblUs115BBJ { get; set; }


                        public Int64 CashCreditsUs68 { get; set; }


                        public Int64 UnExplndInvstmntsUs69 { get; set; }


                        public Int64 UnExplndMoneyUs69A { get; set; }


                        public Int64 UnDsclsdInvstmntsUs69B { get; set; }


                        public Int64 UnExplndExpndtrUs69C { get; set; }


                        public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }


                        public Int64 OthersGross { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        

                        public Int64 PassThrIncOSChrgblSplRate { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                        /// <summary>
                        /// Deductions has no Ignore attribute, so a null value is handled by the
                        /// serializer's settings rather than being dropped by this class.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }


                        public Int64 AmtNotDeductibleUs58 { get; set; }


                        public Int64 ProfitChargTaxUs59 { get; set; }


                        public Int64 BalanceNoRaceHorse { get; set; }


                        /// <summary>
                        /// Its row list has no Ignore attribute, so the class alone does not keep a
                        /// null list from being written.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }


                            public Int64 TotalIncomeBenefit { get; set; }


                            public Int64 TotalTaxBenefit { get; set; }


                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// The year is a string, so its format is not checked here.
                                /// </summary>
                                public string AssessmentYear { get; set; }


                                public Int64 IncomeBenefit { get; set; }


                                public Int64 TaxBenefit { get; set; }



                            }
                        }

                        /// <summary>
                        /// This class and PTIOthersGrossDtlsJson have the same two members but are
                        /// separate types. A change to one does not reach the other.
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }


                            public Int64 SourceAmount { get; set; }



                        }

                        /// <summary>
                        /// Wraps a total and a nested object whose only member is a list of treaty
                        /// rows.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            public Int64 TotalAmtTaxUsDTAASchOs { get; set; }

                            public NRIOsDTAAJson NRIOsDTAA { get; set; }

                            public class NRIOsDTAAJson
                            {
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                                /// <summary>
                                /// Each row mixes strings and numbers. Country code, certification
                                /// flag and item number are kept as text, while the article number
                                /// is a whole number.
                                /// </summary>
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public Int64 DTAAamt { get; set; }

                                    public string NatureOfIncome { get; set; }

                                    public string CountryName { get; set; }

                                    public string CountryCodeExcludingIndia { get; set; }

                                    public Int64 DTAAarticle { get; set; }

                                    /// <summary>
                                    /// The treaty rate is double, so a value such as 7.5 fits.
                                    /// RateAsPerITAct and ApplicableRate below are Int64 and accept
                                    /// whole numbers only.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }

                                    public string TaxRescertifiedFlag { get; set; }

                                    public string ItemNoincl { get; set; }

                                    public Int64 RateAsPerITAct { get; set; }

             
                                    public Int64 ApplicableRate { get; set; }





                                }
                            }
                        }

                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }


                            public Int64 SourceAmount { get; set; }



                        }

                        /// <summary>
                        /// TotDeductions is stored beside Expenses, UsrIntExp57, IntExp57 and
                        /// Depreciation. No member sums them.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            public Int64 Expenses { get; set; }


                            public Int64 UsrIntExp57 { get; set; }


                            public Int64 IntExp57 { get; set; }


                            public Int64 Depreciation { get; set; }


                            public Int64 TotDeductions { get; set; }



                        }


                    }

                    /// <summary>
                    /// Amounts are stored as five independent Int64 values. BalanceOwnRaceHorse is
                    /// not computed from the others here.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        public Int64 Receipts { get; set; }


                        public Int64 DeductSec57 { get; set; }


                        public Int64 AmtNotDeductibleUs58 { get; set; }


                        public Int64 ProfitChargTaxUs59 { get; set; }


                        public Int64 BalanceOwnRaceHorse { get; set; }



                    }

                    /// <summary>
                    /// This and each class below up to the end of the schedule wrap a single
                    /// DateRange property, so each serializes as an object holding one DateRange
                    /// key. They are distinct types, so one can change without touching the others.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    public class DividendIncUs115BBDAaiiiJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    public class IncFrmLotteryJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    public class IncFrmOnGamesJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    public class DividendDTAAJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    public class DividendIncUs115A1aiJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }


                    }
                    public class DividendIncUs115A1aAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }
                    public class DividendIncUs115ACJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }
                    public class DividendIncUs115AD1iDivJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }
                    public class DividendIncUs115AD1IBdSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                }

                /// <summary>
                /// Each income head is a wrapper holding one IncCYLA object. There are four
                /// variants of that object, each differing in which set-off columns it carries.
                /// Three summary objects follow: current-year totals, totals set off, and balances
                /// remaining.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    public string CYLAEditFlag { get; set; }

                    /// <summary>
                    /// Omits CYLAEditFlag when it is null or empty. The check doesn't trim, so a
                    /// string of spaces is still written.
                    /// </summary>
                    public bool ShouldSerializeCYLAEditFlag()
                    {
                        if (string.IsNullOrEmpty(this.CYLAEditFlag))
                            return false;
                        else
                            return true;
                    }




                    /// <summary>
                    /// None of the head properties carry Ignore, so a null head falls under the
                    /// serializer's null setting.
                    /// </summary>
                    public HPJSon HP { get; set; }

                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

                    public SpeculativeIncJSon SpeculationIncome { get; set; }

                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }

                    public STCG15PerJson STCG15Per { get; set; }

                    public STCG20PerJson STCG20Per { get; set; }

                    public STCG30PerJson STCG30Per { get; set; }

                    public STCGAppRateJson STCGAppRate { get; set; }

                    public STCGDTAARateJson STCGDTAARate { get; set; }

                    public LTCG10PerJson LTCG10Per { get; set; }

                    public LTCG12_5PerJson LTCG12_5Per { get; set; }

                    public LTCG20PerJson LTCG20Per { get; set; }

                    public LTCGDTAARateJson LTCGDTAARate { get; set; }

                    /// <summary>
                    /// The JSON key follows the property name, OthSrcExclRaceHorseLottery, not the
                    /// type name. The same head in ScheduleBFLAJson uses the key
                    /// OthSrcExclRaceHorse.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }

                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }

                    public IncOSDTAAJson IncOSDTAA { get; set; }

                    /// <summary>
                    /// These three totals match the three loss columns in the IncCYLA variants: HP,
                    /// business, and other sources excluding race horses.
                    /// </summary>
                    public TotalCurYrJson TotalCurYr { get; set; }

                    public TotalLossSetOffJson TotalLossSetOff { get; set; }

                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                    /// <summary>
                    /// The HP head uses IncCYLAHPJson, which has no HPlossCurYrSetoff column.
                    /// </summary>
                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }
                    }

                    public class BusProfExclSpecProfJson
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }

                    public class SpeculativeIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }

                    }

                    public class SpecifiedIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }

                    }

                    public class STCG15PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class STCG20PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class STCG30PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class STCGAppRateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class STCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class LTCG10PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class LTCG12_5PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class LTCG20PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class LTCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }
                    public class OthSrcExclRaceHorseJson
                    {
                        public IncCYLAOSJson IncCYLA { get; set; }

                    }

                    public class OthSrcRaceHorseJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class IncOSDTAAJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }

                    public class TotalCurYrJson
                    {

                        public Int64 TotHPlossCurYr { get; set; }


                        public Int64 TotBusLoss { get; set; }


                        public Int64 TotOthSrcLossNoRaceHorse { get; set; }
                    }

                    /// <summary>
                    /// Only business and other-source set-off columns are present; the variant has
                    /// no column for setting off its own head's loss.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }


                        public Int64 BusLossSetoff { get; set; }


                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }


                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// This is the full variant with all three set-off columns. It is used by the
                    /// capital-gain heads, the race-horse head and IncOSDTAA.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }


                        public Int64 HPlossCurYrSetoff { get; set; }


                        public Int64 BusLossSetoff { get; set; }


                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }


                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// This variant drops OthSrcLossNoRaceHorseSetoff and is used only by the
                    /// other-sources head excluding race horses.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }


                        public Int64 HPlossCurYrSetoff { get; set; }


                        public Int64 BusLossSetoff { get; set; }


                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// This variant drops BusLossSetoff and is shared by the three business heads:
                    /// BusProfExclSpecProf, SpeculationIncome and SpecifiedBusIncome.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }


                        public Int64 HPlossCurYrSetoff { get; set; }


                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }


                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Three totals of loss set off, one per loss column, stored without being
                    /// derived from the head rows.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public Int64 TotHPlossCurYrSetoff { get; set; }


                        public Int64 TotBusLossSetoff { get; set; }


                        public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }

                    /// <summary>
                    /// Balances of each loss after set-off. Like the other totals they are stored,
                    /// not computed.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public Int64 BalHPlossCurYrAftSetoff { get; set; }


                        public Int64 BalBusLossAftSetoff { get; set; }


                        public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }



                }

                public partial class ScheduleBFLAJson
                {
                    /// <summary>
                    /// The flag is paired with the method below and, like CYLAEditFlag, is written
                    /// only when it is not null or empty.
                    /// </summary>
                    public string BFLAEditFlag { get; set; }

                    /// <summary>
                    /// Works like ShouldSerializeCYLAEditFlag: any non-empty string, whitespace
                    /// included, is written.
                    /// </summary>
                    public bool ShouldSerializeBFLAEditFlag()
                    {
                        if (string.IsNullOrEmpty(this.BFLAEditFlag))
                            return false;
                        else
                            return true;
                    }


                    public HPBFLAJSon HP { get; set; }

                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }

                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }

                    public STCG15PerBFLAJSon STCG15Per { get; set; }

                    public STCG20PerBFLAJSon STCG20Per { get; set; }

                    /// <summary>
                    /// The type name is spelled with BGLA rather than BFLA, but the key written is
                    /// the property name, STCG30Per, so the JSON is unaffected.
                    /// </summary>
                    public STCG30PerBGLAJson STCG30Per { get; set; }

                    public STCGAppRateBFLAJson STCGAppRate { get; set; }

                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

                    public LTCG10PerBFLAJson LTCG10Per { get; set; }

                    public LTCG12_5PerBFLAJson LTCG12_5Per { get; set; }

                    public LTCG20PerBFLAJson LTCG20Per { get; set; }

                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                    /// <summary>
                    /// The key here is OthSrcExclRaceHorse, which differs from the
                    /// OthSrcExclRaceHorseLottery key used for the same head in ScheduleCYLAJson.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }

                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }

                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }

                }

            }

        }
    }
}
