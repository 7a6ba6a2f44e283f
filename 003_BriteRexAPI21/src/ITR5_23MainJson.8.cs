/*
 * Defines plain data classes that Newtonsoft.Json writes to and reads from JSON for several return
 * schedules: other-sources income with its race-horse split and dividend date ranges, current-year
 * loss set-off, brought-forward loss set-off, and the carried-forward loss year slots. Every
 * property is an auto-property, except the two edit flags, which wrap a private field, so setting
 * a value never computes anything. Each subtotal, total and balance must be filled in by the
 * caller. The JSON shape is steered only by NullValueHandling.Ignore attributes, which drop null
 * members, and by the two ShouldSerialize methods, which drop empty edit flags.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.AccessControl;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleOSJson
                {
                    public partial class IncOthThanOwnRaceHorseJson
                    {
                        /// <summary>
                        /// Income by way of interest from income-tax refund
                        /// </summary>
                        public long IntrstFrmIncmTaxRefund { get; set; }
                        /// <summary>
                        /// Has no summary. As a long value type it is never null, so it is always
                        /// written, and it appears as 0 when it is left unset.
                        /// </summary>
                        public long NatofPassThrghIncome { get; set; }
                        /// <summary>
                        /// Income by way of Interest from others
                        /// </summary>
                        public long IntrstFrmOthers { get; set; }
                        /// <summary>
                        /// Income from rent on hiring out of machinnery and plant and others
                        /// </summary>
                        public long RentFromMachPlantBldgs { get; set; }
                        /// <summary>
                        /// Valuation Of Immovable properties received by an External Entity without Consideration or	/received by an External Entity for inadequate consideration as per section 56(2)(x)A Total
                        /// </summary>
                        public long Tot562x { get; set; }
                        /// <summary>
                        /// Aggregate fair market value
                        /// </summary>
                        public long Aggrtvaluewithoutcons562x { get; set; }
                        /// <summary>
                        /// Immovable property 1
                        /// </summary>
                        public long Immovpropwithoutcons562x { get; set; }
                        /// <summary>
                        /// Immovable property 2
                        /// </summary>
                        public long Immovpropinadeqcons562x { get; set; }
                        /// <summary>
                        /// Other Property 1
                        /// </summary>
                        public long Anyotherpropwithoutcons562x { get; set; }
                        /// <summary>
                        /// Other Property 2
                        /// </summary>
                        public long Anyotherpropinadeqcons562x { get; set; }
                        /// <summary>
                        /// Add: Any other income.
                        /// </summary>
                        public long AnyOtherIncome { get; set; }
                        /// <summary>
                        /// Add: Any other income (details).
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }
                        /// <summary>
                        /// Income chargeable under special rates mentioned under Schedule OS (other than lottery, casisnos, race horses etc.)
                        /// </summary>
                        public long IncChargeableSpecialRates { get; set; }
                        /// <summary>
                        /// Income by way of Winning for Lotteries..., etc u/s 115BB (u/s 2(24)(xb)
                        /// </summary>
                        public long LtryPzzlChrgblUs115BB { get; set; }
                        /// <summary>
                        /// Income chargeable u/s 115BBE
                        /// </summary>
                        public long IncChrgblUs115BBE { get; set; }
                        /// <summary>
                        /// Income referred to in Section 68
                        /// </summary>
                        public long CashCreditsUs68 { get; set; }
                        /// <summary>
                        /// Income referred in section 69
                        /// </summary>
                        public long UnExplndInvstmntsUs69 { get; set; }
                        /// <summary>
                        /// Income referred in section 69A
                        /// </summary>
                        public long UnExplndMoneyUs69A { get; set; }
                        /// <summary>
                        /// Income referred in section 69B
                        /// </summary>
                        public long UnDsclsdInvstmntsUs69B { get; set; }
                        /// <summary>
                        /// Income referred in section 69C
                        /// </summary>
                        public long UnExplndExpndtrUs69C { get; set; }
                        /// <summary>
                        /// Income referred to in section 69D
                        /// </summary>
                        public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                        /// <summary>
                        /// Null means this whole block is left out of the JSON rather than written
                        /// as null. On reading, a null token leaves the property untouched.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        /// <summary>
                        /// Sub Total (Ensure that this value is positive)
                        /// </summary>
                        public long OthersGross { get; set; }
                        /// <summary>
                        /// Sub Total (Ensure that this value is positive)
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        /// <summary>
                        /// Income chargeable under special rates mentioned above
                        /// </summary>
                        public long PassThrIncOSChrgblSplRate { get; set; }
                        /// <summary>
                        /// Income chargeable under special rates mentioned
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                        /// <summary>
                        /// Left out of the output when null, so a return without treaty-rate
                        /// entries carries no IncChargblSplRateOS key at all.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                        /// <summary>
                        /// Deductions
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }

                        /// <summary>
                        ///Add: Amounts not deductible u/s 58
                        /// </summary>
                        public long AmtNotDeductibleUs58 { get; set; }
                        /// <summary>
                        /// Profits chargeable to tax u/s 59
                        /// </summary>
                        public long ProfitChargTaxUs59 { get; set; }
                        /// <summary>
                        /// Has no summary and no attribute, so it is always written, as 0 by
                        /// default. Nothing in this class sums the fields above into it; the caller
                        /// must set it.
                        /// </summary>
                        public long BalanceNoRaceHorse { get; set; }
                        /// <summary>
                        /// Groups per-year rows with two totals. The totals are plain properties
                        /// and are not derived from the list, so a caller that edits the rows must
                        /// also update TotalIncomeBenefit and TotalTaxBenefit itself.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            /// <summary>
                            /// Has no NullValueHandling attribute, so a null list follows the
                            /// serializer's settings. An empty list is written as [].
                            /// </summary>
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            /// <summary>
                            /// Not recomputed from the rows. For example, with two rows whose
                            /// IncomeBenefit is 100 and 50, this stays at whatever the caller set,
                            /// not 150.
                            /// </summary>
                            public long TotalIncomeBenefit { get; set; }
                            
                            /// <summary>
                            /// Like TotalIncomeBenefit, this is filled by the caller and is not
                            /// summed from the TaxBenefit values of the rows.
                            /// </summary>
                            public long TotalTaxBenefit { get; set; }
                            /// <summary>
                            /// One row of the accumulated-balance list, keyed by an assessment year
                            /// held as free text.
                            /// </summary>
                            public class TaxAccmltdBalRecPFDtlsJson
                            {

                                /// <summary>
                                /// A string, so no year format is checked here. Whatever text is
                                /// set is written as it stands.
                                /// </summary>
                                public String AssessmentYear { get; set; }
                                /// <summary>
                                /// A whole number; a long cannot carry fractions, so any paise must
                                /// be rounded by the caller before it is set.
                                /// </summary>
                                public long IncomeBenefit { get; set; }
                                /// <summary>
                                /// Paired with IncomeBenefit on the same row. It is not calculated
                                /// from it here.
                                /// </summary>
                                public long TaxBenefit { get; set; }
                            }
                        }
                        /// <summary>
                        /// One description and amount pair for the OthersGrossDtls list. It has the
                        /// same shape as PTIOthersGrossDtlsJson but is a separate type, so the two
                        /// lists cannot share row objects.
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            /// <summary>
                            /// Free text with no attribute, so a null description follows the
                            /// serializer's null setting instead of being dropped.
                            /// </summary>
                            public String SourceDescription { get; set; }
                            /// <summary>
                            /// Not summed into OthersGross automatically; the caller keeps that
                            /// subtotal in step with the rows.
                            /// </summary>
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Holds a treaty total and the rows behind it. TotalAmtTaxUsDTAASchOs is a
                        /// separate property and is not summed from the rows.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            /// <summary>
                            /// Set by the caller; adding or removing rows in NRIOsDTAA does not
                            /// change it.
                            /// </summary>
                            public long TotalAmtTaxUsDTAASchOs { get; set; }
                            /// <summary>
                            /// Has no Ignore attribute, unlike the property that holds this class,
                            /// so a null value here follows the serializer's null setting.
                            /// </summary>
                            public  NRIOsDTAAJson NRIOsDTAA { get; set; }
                            /// <summary>
                            /// Wraps a single list so that the rows sit under their own
                            /// NRIDTAADtlsSchOS key in the JSON.
                            /// </summary>
                            public class NRIOsDTAAJson
                            {
                                /// <summary>
                                /// Each entry is one treaty row. An empty list is written as [],
                                /// while a null list follows the serializer's setting.
                                /// </summary>
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                                /// <summary>
                                /// One treaty row: an amount, text fields that describe it, and
                                /// three rate fields whose types differ.
                                /// </summary>
                                public class NRIDTAADtlsSchOSJson
                                {
                                    /// <summary>
                                    /// A long amount; it holds whole numbers only.
                                    /// </summary>
                                    public long DTAAamt { get; set; }
                                    /// <summary>
                                    /// Free text; no list of allowed values is checked here.
                                    /// </summary>
                                    public String NatureOfIncome { get; set; }
                                    /// <summary>
                                    /// Stored separately from CountryCodeExcludingIndia, and
                                    /// nothing here keeps the name and the code consistent.
                                    /// </summary>
                                    public String CountryName { get; set; }
                                    /// <summary>
                                    /// A string code. No validation is done in this class.
                                    /// </summary>
                                    public String CountryCodeExcludingIndia { get; set; }
                                    /// <summary>
                                    /// Held as a long, so an article reference with letters or
                                    /// sub-parts cannot be stored here, only a whole number.
                                    /// </summary>
                                    public long DTAAarticle { get; set; }
                                    /// <summary>
                                    /// The only double among the rate fields, so a fractional
                                    /// treaty rate such as 7.5 keeps its fraction. RateAsPerITAct
                                    /// and ApplicableRate are long, so 7.5 could not be stored in
                                    /// them.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }
                                    /// <summary>
                                    /// A string rather than a bool, so the exact text set by the
                                    /// caller is what gets serialized.
                                    /// </summary>
                                    public String TaxRescertifiedFlag { get; set; }
                                    /// <summary>
                                    /// Free text with no attribute; null follows the serializer's
                                    /// null setting.
                                    /// </summary>
                                    public String ItemNoincl { get; set; }
                                    /// <summary>
                                    /// A whole-number rate; any fractional rate must be rounded
                                    /// before it is set.
                                    /// </summary>
                                    public long RateAsPerITAct { get; set; }
                                    /// <summary>
                                    /// Not chosen here from RateAsPerTreaty and RateAsPerITAct. The
                                    /// caller sets it, and it is a long even though the treaty rate
                                    /// is a double.
                                    /// </summary>
                                    public long ApplicableRate { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// The same fields as OthersGrossDtlsJson but a distinct type, used for the
                        /// PTIOthersGrossDtls list.
                        /// </summary>
                        public class PTIOthersGrossDtlsJson
                        {
                            /// <summary>
                            /// Free text for the source, written as it stands.
                            /// </summary>
                            public String SourceDescription { get; set; }
                            /// <summary>
                            /// Not added to PassThrIncOSChrgblSplRate here; that total is set
                            /// separately.
                            /// </summary>
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Four deduction amounts and a total. TotDeductions is a plain property,
                        /// so it does not follow changes to the other four.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            /// <summary>
                            /// A long that defaults to 0 and is always written.
                            /// </summary>
                            public long Expenses { get; set; }
                            /// <summary>
                            /// Both UsrIntExp57 and IntExp57 are kept. This class does not tie one
                            /// value to the other.
                            /// </summary>
                            public long UsrIntExp57 { get; set; }
                            /// <summary>
                            /// A plain long that is set independently of UsrIntExp57.
                            /// </summary>
                            public long IntExp57 { get; set; }
                            /// <summary>
                            /// A long that defaults to 0 and is always written.
                            /// </summary>
                            public long Depreciation { get; set; }                           
                            /// <summary>
                            /// For example, with Expenses 100, IntExp57 20 and Depreciation 30,
                            /// this still holds whatever the caller set; no sum is done on
                            /// assignment.
                            /// </summary>
                            public long TotDeductions { get; set; }                       
                        }
                    }
                    /// <summary>
                    /// The race-horse counterpart of the other-sources block: receipts, a
                    /// deduction, two adjustments and a balance, each a plain long. None is derived
                    /// from the others.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        /// <summary>
                        /// (+) Total of all receipts from owned race horses(s)
                        /// </summary>
                        public long Receipts { get; set; }
                        /// <summary>
                        /// (+) Deduction u/s 57 (50% of FV of all receipts from owned race horse(s)
                        /// </summary>
                        public long DeductSec57 { get; set; }
                        /// <summary>
                        /// Has the same name as the field in IncOthThanOwnRaceHorseJson but belongs
                        /// to this race-horse block. The two are independent.
                        /// </summary>
                        public long AmtNotDeductibleUs58 { get; set; }
                        /// <summary>
                        /// Also shares its name with the other block's field. Both are plain longs
                        /// with no link between them.
                        /// </summary>
                        public long ProfitChargTaxUs59 { get; set; }
                        /// <summary>
                        /// Balance- income from owning race-horses
                        /// </summary>
                        public long BalanceOwnRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// This and the six classes after it each hold only a DateRange. They have the
                    /// same shape and differ only in type name, so each dividend or lottery kind
                    /// gets its own type while the JSON under each is alike.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        /// <summary>
                        /// Has no Ignore attribute, so a null DateRange follows the serializer's
                        /// null setting.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Holds the date range for lottery income, with the same single-property shape
                    /// as the dividend wrappers.
                    /// </summary>
                    public class IncFrmLotteryJson
                    {
                        /// <summary>
                        /// The same DateRangeTypeOSJson type as its sibling classes.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// A date-range wrapper for treaty dividends.
                    /// </summary>
                    public class DividendDTAAJSon
                    {
                        /// <summary>
                        /// Same type and null handling as the other DateRange properties.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// A date-range wrapper; the type name is used as it stands.
                    /// </summary>
                    public class DividendIncUs115A1aiSon
                    {
                        /// <summary>
                        /// Same single DateRange shape as its siblings.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Another single-DateRange wrapper.
                    /// </summary>
                    public class DividendIncUs115ACJSon
                    {
                        /// <summary>
                        /// Same type and null handling as the other DateRange properties.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Another single-DateRange wrapper.
                    /// </summary>
                    public class DividendIncUs115AD1iDivJSon
                    {
                        /// <summary>
                        /// Same type and null handling as the other DateRange properties.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// The last of the seven single-DateRange wrappers.
                    /// </summary>
                    public class DividendIncUs115AD1IBdSon
                    {
                        /// <summary>
                        /// Same type and null handling as the other DateRange properties.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                }
                /// <summary>
                /// Holds one row per income head, with the head's income, the current-year losses
                /// set off against it, and the income left after set-off, followed by the three
                /// total blocks. Which loss columns a row has depends on the row type chosen for
                /// that head.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    
                    /// <summary>
                    /// to check wheather the spec inco is edited
                    /// </summary>
                    private string cYLAEditFlag;
                    /// <summary>
                    /// condition flag for the specific section to edit
                    /// </summary>
                    public string CYLAEditFlag { get { return cYLAEditFlag; } set { cYLAEditFlag = value; } }
                    /// <summary>
                    /// Newtonsoft.Json calls a method named ShouldSerialize plus the property name
                    /// before writing that property. Returning false here drops CYLAEditFlag from
                    /// the output.
                    /// </summary>
                    public bool ShouldSerializeCYLAEditFlag()
                    {
                        // Both null and "" omit the flag, so "Y" is written but "" is not. A
                        // whitespace-only value such as " " is not empty and is still written.
                        if (string.IsNullOrEmpty(CYLAEditFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Uses IncCYLAHPJson, which has no house-property loss column of its own, only
                    /// business and other-source set-offs.
                    /// </summary>
                    public HPJSon HP { get; set; }
                    /// <summary>
                    /// Uses IncCYLABusJson, which has no business-loss column.
                    /// </summary>
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    /// <summary>
                    /// Shares IncCYLABusJson with the business and specified rows, so it has the
                    /// same two loss columns.
                    /// </summary>
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    /// <summary>
                    /// Also uses IncCYLABusJson.
                    /// </summary>
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    /// <summary>
                    /// Capital-gain rows like this one use IncCYLAJson, which has all three loss
                    /// columns.
                    /// </summary>
                    public STCG15PerJson STCG15Per { get; set; }
                    /// <summary>
                    /// Also uses IncCYLAJson.
                    /// </summary>
                    public STCG30PerJson STCG30Per { get; set; }
	                /// <summary>
	                /// Also uses IncCYLAJson.
	                /// </summary>
	                public STCGAppRateJson STCGAppRate { get; set; }
                    /// <summary>
                    /// Also uses IncCYLAJson.
                    /// </summary>
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    /// <summary>
                    /// Also uses IncCYLAJson.
                    /// </summary>
                    public LTCG10PerJson LTCG10Per { get; set; }
	                /// <summary>
	                /// Also uses IncCYLAJson.
	                /// </summary>
	                public LTCG20PerJson LTCG20Per { get; set; }
                    /// <summary>
                    /// Also uses IncCYLAJson.
                    /// </summary>
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The JSON key here is OthSrcExclRaceHorseLottery, while ScheduleBFLAJson uses
                    /// OthSrcExclRaceHorse for its matching row, so the two schedules do not share
                    /// this key. Its row type IncCYLAOSJson has no other-source loss column.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    /// <summary>
                    /// Uses the full IncCYLAJson, so unlike the row above it has an other-source
                    /// loss column.
                    /// </summary>
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    /// <summary>
                    /// Uses the full IncCYLAJson row with all three loss columns.
                    /// </summary>
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// The three totals here pair by loss kind with the fields of TotalLossSetOff
                    /// and LossRemAftSetOff.
                    /// </summary>
                    public TotalCurYrJson TotalCurYr { get; set; }
                    /// <summary>
                    /// Not summed from the rows above. The caller sets it and must keep it
                    /// consistent with them.
                    /// </summary>
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    /// <summary>
                    /// A plain block of balances; nothing here subtracts the set-offs from
                    /// TotalCurYr.
                    /// </summary>
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                    /// <summary>
                    /// A single-row wrapper whose JSON key is IncCYLA.
                    /// </summary>
                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// A single-row wrapper using the business row type.
                    /// </summary>
                    public class BusProfExclSpecProfJson
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// A single-row wrapper using the business row type.
                    /// </summary>
                    public class SpeculativeIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// A single-row wrapper using the business row type.
                    /// </summary>
                    public class SpecifiedIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// This wrapper and the following capital-gain wrappers each hold one
                    /// IncCYLAJson row.
                    /// </summary>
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
                    /// <summary>
                    /// The only wrapper that uses IncCYLAOSJson.
                    /// </summary>
                    public class OthSrcExclRaceHorseJson
                    {
                        public IncCYLAOSJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Uses IncCYLAJson, not IncCYLAOSJson.
                    /// </summary>
                    public class OthSrcRaceHorseJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Uses IncCYLAJson, not IncCYLAOSJson.
                    /// </summary>
                    public class IncOSDTAAJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// One total for each of the three kinds of current-year loss that the row
                    /// types set off.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// Lacks HPlossCurYrSetoff, so a house-property loss cannot be recorded as set
                    /// off against this row.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        /// <summary>
                        /// Not computed from the columns above. For example, 100 income with 30 and
                        /// 20 set off does not become 50 by itself.
                        /// </summary>
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// The full row, with all three loss columns, used by the capital-gain heads,
                    /// race-horse profit and the treaty row.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        /// <summary>
                        /// Set by the caller, as in the other row types.
                        /// </summary>
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Lacks OthSrcLossNoRaceHorseSetoff, so it has only house-property and
                    /// business set-off columns.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Lacks BusLossSetoff, so it has only house-property and other-source set-off
                    /// columns.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Its three fields line up by loss kind with TotalCurYrJson and
                    /// LossRemAftSetOffJson.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }
                    /// <summary>
                    /// Each balance is a plain long; nothing here subtracts the set-offs from the
                    /// current-year totals.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }
                }
                /// <summary>
                /// Mirrors ScheduleCYLAJson for brought-forward losses. Each head holds one row
                /// that takes the income left after current-year set-off and reduces it by
                /// earlier-year losses.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    /// <summary>
                    /// to check wheather the spec inco is edited
                    /// </summary>
                    private string bFLAEditFlag;
                    /// <summary>
                    /// condition flag for the specific section to edit
                    /// </summary>
                    public string BFLAEditFlag { get { return bFLAEditFlag; } set { bFLAEditFlag = value; } }
                    /// <summary>
                    /// Follows the same Newtonsoft.Json ShouldSerialize convention as CYLAEditFlag,
                    /// so BFLAEditFlag is left out when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeBFLAEditFlag()
                    {
                        // A null or "" value returns false and omits the key. Any other text,
                        // including whitespace, is written.
                        if (string.IsNullOrEmpty(BFLAEditFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Most heads here use IncBFLAJSon, which has four set-off columns.
                    /// </summary>
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    /// <summary>
                    /// The class name is used as it stands. The JSON key comes from the property
                    /// name STCG30Per, so the class name does not appear in default output.
                    /// </summary>
                    public STCG30PerBGLAJson STCG30Per { get; set; }
		            public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
		            public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The key OthSrcExclRaceHorse differs from OthSrcExclRaceHorseLottery in
                    /// ScheduleCYLAJson. Its row type IncBFLAWithPreJSon has no same-head
                    /// brought-forward loss column.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    /// <summary>
                    /// Uses the full IncBFLAJSon row.
                    /// </summary>
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    /// <summary>
                    /// Also uses IncBFLAWithPreJSon, which has no same-head loss column.
                    /// </summary>
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// The caller sets these totals; they are not summed from the rows.
                    /// </summary>
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// A single long that is not derived from the rows'
                    /// IncOfCurYrAfterSetOffBFLosses values.
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }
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
                    public class STCG15PerBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class STCG30PerBGLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class STCGAppRateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class STCGDTAARateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class LTCG10PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class LTCG20PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class LTCGDTAARateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    /// <summary>
                    /// One of the two wrappers that use the reduced row IncBFLAWithPreJSon.
                    /// </summary>
                    public class OthSrcExclRaceHorseBFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    public class OthSrcRaceHorseBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    /// <summary>
                    /// The other wrapper that uses IncBFLAWithPreJSon.
                    /// </summary>
                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    /// <summary>
                    /// One total for each brought-forward set-off column in the row types.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }
                    /// <summary>
                    /// IncOfCurYrUndHeadFromCYLA holds the income carried over from the
                    /// current-year row. The three set-off columns and the result are all set
                    /// independently by the caller.
                    /// </summary>
                    public class IncBFLAJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        /// <summary>
                        /// Not computed. For example, with 100 carried in and 40, 10 and 0 set off,
                        /// this holds whatever was assigned, not 50.
                        /// </summary>
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    /// <summary>
                    /// The same as IncBFLAJSon minus BFlossPrevYrUndSameHeadSetoff.
                    /// </summary>
                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        /// <summary>
                        /// Set by the caller, as in IncBFLAJSon.
                        /// </summary>
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// Each of the nine year slots carries NullValueHandling.Ignore, so only the
                    /// years that hold an object are written. A null slot leaves no key at all,
                    /// rather than writing null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                    /// <summary>
                    /// The nearest year slot. Like the others, it is dropped from the output when
                    /// it is null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                }
            }
        }
    }
}
