/*
 * Defines data classes that Newtonsoft.Json converts to and from nested JSON objects for several
 * return schedules. Each class sits inside its parent, so the C# nesting matches the JSON nesting.
 * No member computes anything, so totals such as TotOthSrcNoRaceHorse or IncOfCurYrAfterSetOff are
 * only carried here, and whatever fills them must keep them consistent with their parts. The
 * output shape is controlled in two ways: reference members marked NullValueHandling.Ignore are
 * left out when null, and the ShouldSerialize methods leave out selected amounts when they are
 * zero. Under default serializer settings every other member is written, with long amounts as 0
 * and unmarked objects as null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using System.Xml.Serialization;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleVDAJson
            {
                public partial class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Adds two whole-number amounts to the partial ScheduleVDADtlsJson. No
                    /// JsonProperty names are given anywhere in these classes, so each JSON key is
                    /// the C# property name, and renaming a property changes the key the consumer
                    /// sees.
                    /// </summary>
                    public long ConsidReceived { get; set; }

                    public long IncomeFromVDA { get; set; }
                }
            }

            /// <summary>
            /// Groups amounts into a block for income other than race horses and a block for own
            /// race horses. IncChargeable and TotOthSrcNoRaceHorse sit beside these blocks, along
            /// with eight dividend and lottery entries that each wrap one DateRange.
            /// </summary>
            public class ScheduleOSJSon
            {
                /// <summary>
                /// With Ignore, a null block produces no key at all instead of an explicit null. On
                /// reading, a JSON null also leaves the property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }

                public long TotOthSrcNoRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }

                public long IncChargeable { get; set; }

                /// <summary>
                /// This member has no Ignore attribute, unlike the members around it. Leaving it
                /// null therefore writes the key with a null value instead of omitting it.
                /// </summary>
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                /// <summary>
                /// Holds a flat run of long amounts plus a few nested lists and objects. Apart from
                /// the two amounts guarded by ShouldSerialize methods, every long here is written
                /// out, so an unused amount appears as 0.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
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

                    public long IntrstSec10XIFirstProviso { get; set; }

                    public long IntrstSec10XISecondProviso { get; set; }

                    public long IntrstSec10XIIFirstProviso { get; set; }

                    public long IntrstSec10XIISecondProviso { get; set; }

                    public long IntrstFrmOthers { get; set; }

                    public long RentFromMachPlantBldgs { get; set; }

                    /// <summary>
                    /// Tot562x and the five 562x amounts after it are independent fields. Nothing
                    /// here adds them up, so the total must be set by the caller.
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
                    /// Ignore drops only a null list. An empty list is not null and is written as
                    /// [], so leave the list null to drop the key.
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

                    public long IncChrgblUs115BBE { get; set; }

                    public long CashCreditsUs68 { get; set; }

                    public long UnExplndInvstmntsUs69 { get; set; }

                    public long UnExplndMoneyUs69A { get; set; }

                    public long UnDsclsdInvstmntsUs69B { get; set; }

                    public long UnExplndExpndtrUs69C { get; set; }

                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }

                    /// <summary>
                    /// OthersGross is stored on its own. No code here ties it to the SourceAmount
                    /// values in OthersGrossDtls.
                    /// </summary>
                    public long OthersGross { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                    public long PassThrIncOSChrgblSplRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                    /// <summary>
                    /// Deductions has no Ignore attribute, so a null value is written as an
                    /// explicit null.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }

                    /// <summary>
                    /// Newtonsoft calls a method named ShouldSerialize plus the property name
                    /// before writing that property. Returning false for 0 drops the key, so the
                    /// reader cannot tell 0 from absent. For example, 0 gives no key, while 1200 or
                    /// -5 is written. Reading is unaffected, and an incoming value is still
                    /// assigned.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    { if (AmtNotDeductibleUs58 != 0) return true; else return false; }

                    public long ProfitChargTaxUs59 { get; set; }

                    /// <summary>
                    /// Uses the same zero rule as the method above. A negative amount is non-zero
                    /// and is therefore written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    { if (ProfitChargTaxUs59 != 0) return true; else return false; }

                    public long Increliefus89AOS { get; set; }

                    public long BalanceNoRaceHorse { get; set; }

                    /// <summary>
                    /// Pairs a per-year list with two totals. The totals are stored separately from
                    /// the list entries, and nothing here recomputes them.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }

                        public long TotalIncomeBenefit { get; set; }

                        public long TotalTaxBenefit { get; set; }

                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// Kept as a string, so whatever text the JSON holds is passed through
                            /// without parsing or format checks.
                            /// </summary>
                            public string AssessmentYear { get; set; }

                            public long IncomeBenefit { get; set; }

                            public long TaxBenefit { get; set; }
                        }
                    }

                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// Carries one total alongside an optional nested list of per-country entries.
                    /// NRIOsDTAA is omitted when null, but the list inside it is not.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// This list is not marked Ignore. When NRIOsDTAA exists but the list
                            /// is null, the key is written as null instead of omitted.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }

                                public string NatureOfIncome { get; set; }

                                public string CountryName { get; set; }

                                public string CountryCodeExcludingIndia { get; set; }

                                public string DTAAarticle { get; set; }

                                /// <summary>
                                /// The three rates are Double while every amount in this document
                                /// is long. Rates can therefore keep fractional parts, but amounts
                                /// hold whole units only.
                                /// </summary>
                                public Double RateAsPerTreaty { get; set; }

                                /// <summary>
                                /// The flag is a free-form string with no enum or converter
                                /// attached, so any text the JSON holds is accepted.
                                /// </summary>
                                public string TaxRescertifiedFlag { get; set; }

                                public string ItemNoincl { get; set; }

                                public Double RateAsPerITAct { get; set; }

                                public Double ApplicableRate { get; set; }
                            }
                        }
                    }

                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// TotDeductions is a stored value like the other fields here. Nothing adds up
                    /// Expenses, the interest amounts, DeductionUs57iia and Depreciation into it.
                    /// </summary>
                    public class DeductionsJSon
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
                /// Holds receipts, a deduction and a stored balance for the race-horse block.
                /// BalanceOwnRaceHorse is carried as given, not derived from the other fields.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }

                    public long DeductSec57 { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }

                    /// <summary>
                    /// Repeats the zero-skip rule for this class. The rule is written separately in
                    /// each class, so changing it in one class leaves the other unchanged.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    { if (AmtNotDeductibleUs58 != 0) return true; else return false; }

                    public long ProfitChargTaxUs59 { get; set; }

                    public bool ShouldSerializeProfitChargTaxUs59()
                    { if (ProfitChargTaxUs59 != 0) return true; else return false; }

                    public long BalanceOwnRaceHorse { get; set; }
                }

                /// <summary>
                /// This class and the seven wrapper classes below each hold only a DateRange of
                /// type DateRangeTypeOSJson. Each schedule key therefore has its own type, even
                /// though all eight shapes are the same.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115ACAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115AD1iJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class NOT89AJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendDTAAJSon
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }

            /// <summary>
            /// Every income head is a wrapper around the same IncCYLAJson shape. Three summary
            /// objects follow the heads: current-year totals, totals set off, and losses remaining
            /// after set-off.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                /// <summary>
                /// The first five heads are omitted when null. The capital-gains heads and
                /// IncOSDTAA below lack Ignore and are written as null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryJSon Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }

                /// <summary>
                /// STCG15Per through LTCGDTAARate have no JsonProperty attribute. Each of these
                /// keys therefore appears in the output even when its wrapper is null.
                /// </summary>
                public STCG15PerJson STCG15Per { get; set; }

                public STCG30PerJson STCG30Per { get; set; }

                public STCGAppRateJson STCGAppRate { get; set; }

                public STCGDTAARateJson STCGDTAARate { get; set; }

                public LTCG10PerJson LTCG10Per { get; set; }

                public LTCG20PerJson LTCG20Per { get; set; }

                public LTCGDTAARateJson LTCGDTAARate { get; set; }

                /// <summary>
                /// The two other-sources heads return to the Ignore rule, so an unset head is
                /// omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }

                public IncOSDTAAJson IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Every wrapper from here to IncOSDTAAJson has the single property IncCYLA. The
                /// JSON for a head is therefore an object with one key holding the shared shape.
                /// </summary>
                public class SalaryJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class HPJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class BusProfExclSpecProfJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class SpeculativeIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class SpecifiedIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCG15PerJson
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
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class OthSrcRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class IncOSDTAAJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Holds three current-year totals as stored values. None of them is summed from
                /// the heads above.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }

                    public long TotBusLoss { get; set; }

                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }

                /// <summary>
                /// This shape is shared by every head wrapper above, so any change here alters the
                /// JSON of all of them. IncOfCurYrAfterSetOff is stored as given; nothing here
                /// derives it from the other amounts.
                /// </summary>
                public class IncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }

                    public long HPlossCurYrSetoff { get; set; }

                    /// <summary>
                    /// The three set-off amounts are dropped when 0, while IncOfCurYrUnderThatHead
                    /// and IncOfCurYrAfterSetOff are written regardless. A head with no set-off
                    /// therefore shows only those two keys.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    { if (HPlossCurYrSetoff != 0) return true; else return false; }

                    public long BusLossSetoff { get; set; }

                    public bool ShouldSerializeBusLossSetoff()
                    { if (BusLossSetoff != 0) return true; else return false; }

                    public long OthSrcLossNoRaceHorseSetoff { get; set; }

                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    { if (OthSrcLossNoRaceHorseSetoff != 0) return true; else return false; }

                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// Holds totals of the amounts set off, stored independently of the per-head
                /// set-off values.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }

                    public long TotBusLossSetoff { get; set; }

                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                /// <summary>
                /// Holds the balances remaining after set-off. They are stored values and are not
                /// computed from the totals above.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }

                    public long BalBusLossAftSetoff { get; set; }

                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
            }

            public partial class ScheduleBFLAJSon
            {
                /// <summary>
                /// Salary has no Ignore attribute and uses its own SalaryBFLAJSon shape with two
                /// amounts. The other heads wrap IncBFLAJSon.
                /// </summary>
                public SalaryBFLAJSon Salary { get; set; }

                /// <summary>
                /// HP and the three business heads after it are omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPBFLAJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }

                /// <summary>
                /// The capital-gains heads from here to LTCGDTAARate have no Ignore attribute, so
                /// an unset head is written as null.
                /// </summary>
                public STCG15PerBFLAJSon STCG15Per { get; set; }

                public STCG30PerBGLAJson STCG30Per { get; set; }

                public STCGAppRateBFLAJson STCGAppRate { get; set; }

                public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

                public LTCG10PerBFLAJson LTCG10Per { get; set; }

                public LTCG20PerBFLAJson LTCG20Per { get; set; }

                public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                /// <summary>
                /// The three other-sources heads and the set-off total are omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAABFLAJson IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A single long directly on the schedule, written even when 0. It is not computed
                /// from the heads.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// Differs from the other heads by nesting its own two-field type instead of
                /// IncBFLAJSon.
                /// </summary>
                public class SalaryBFLAJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

                    /// <summary>
                    /// Holds the amount carried in from the CYLA schedule and the amount left after
                    /// set-off, both stored as given.
                    /// </summary>
                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }

                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                /// <summary>
                /// This wrapper and the ones below each expose only IncBFLA, typed as IncBFLAJSon,
                /// so they serialize to the same one-key object shape.
                /// </summary>
                public class HPBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class BusProfExclSpecProfBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class SpeculativeIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class SpecifiedIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                /// <summary>
                /// The last wrapper of this partial class. The remaining head types used by the
                /// properties above are separate types that this class refers to.
                /// </summary>
                public class STCG15PerBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
            }
        }

    }

}
