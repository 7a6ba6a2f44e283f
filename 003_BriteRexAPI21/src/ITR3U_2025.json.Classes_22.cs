/*
 * Nested data classes that Newtonsoft.Json maps to and from JSON for the OS, CYLA, BFLA and CFL
 * parts of an ITR3U_22MainJson document. The code holds values and computes no totals or balances,
 * so every sum or balance field keeps whatever the caller sets. Two rules decide what gets
 * written. A reference property marked NullValueHandling.Ignore is left out when it is null. A
 * property that has a matching ShouldSerializeX method is left out when it is zero. Any other
 * Int64 property is written even when it is 0.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {
            #region OF--ScheduleOSJSon
            public partial class ScheduleOSJSon
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Int64 amounts in this class default to 0. A key that is missing on read
                    /// leaves the value at 0, and a value that was never set is written as 0
                    /// because nothing here guards it.
                    /// </summary>
                    public System.Int64 AnyOtherIncome { get; set; }

                    /// <summary>
                    /// The key is left out when null; the type is the one declared directly on
                    /// ITRJSon, not a class nested in this schedule.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3U_22MainJson.ITRJSon.OthersIncJson OthersInc { get; set; }

                    public System.Int64 IncChargeableSpecialRates { get; set; }

                    public System.Int64 LtryPzzlChrgblUs115BB { get; set; }

                    public System.Int64 IncChrgblUs115BBE { get; set; }

                    public System.Int64 CashCreditsUs68 { get; set; }

                    public System.Int64 UnExplndInvstmntsUs69 { get; set; }

                    public System.Int64 UnExplndMoneyUs69A { get; set; }

                    public System.Int64 UnDsclsdInvstmntsUs69B { get; set; }

                    public System.Int64 UnExplndExpndtrUs69C { get; set; }

                    public System.Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }

                    /// <summary>
                    /// When this is null the whole key is left out, so readers must treat a missing
                    /// key and an empty object as different inputs.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }

                    /// <summary>
                    /// Nothing in this class computes OthersGross from OthersGrossDtls, so the
                    /// caller must keep the total in line with the list rows.
                    /// </summary>
                    public System.Int64 OthersGross { get; set; }

                    /// <summary>
                    /// Ignore only checks for null: a null list is left out, while an empty list is
                    /// still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                    public System.Int64 PassThrIncOSChrgblSplRate { get; set; }

                    /// <summary>
                    /// Same rule as OthersGrossDtls: null is left out, an empty list is written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                    /// <summary>
                    /// This has no Ignore attribute, so a null value follows the serializer's own
                    /// NullValueHandling; under Newtonsoft's default it is written as "Deductions":
                    /// null.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }

                    public System.Int64 AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Newtonsoft finds this method only by the name ShouldSerialize plus the
                    /// property name, so renaming one without the other silently drops the
                    /// condition. Any non-zero value is written: 0 leaves the key out, while -5 or
                    /// 5 is written. The method does not affect reading.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0) return true;
                        else return false;
                    }

                    public System.Int64 ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same pattern as AmtNotDeductibleUs58: a zero value is left out of the
                    /// output, and any other value, including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0) return true;
                        else return false;
                    }

                    /// <summary>
                    /// Neither this value nor BalanceNoRaceHorse has a condition, so both are
                    /// written as 0 when unset; BalanceNoRaceHorse is not derived from the amounts
                    /// above.
                    /// </summary>
                    public System.Int64 Increliefus89AOS { get; set; }

                    public System.Int64 BalanceNoRaceHorse { get; set; }

                    /// <summary>
                    /// Holds per-year rows plus two totals; TotalIncomeBenefit and TotalTaxBenefit
                    /// are stored values and are not summed from the rows.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }

                        /// <summary>
                        /// One row per AssessmentYear; the year is a free string with no format
                        /// check, and a null year is written as null under default settings.
                        /// </summary>
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            public System.String AssessmentYear { get; set; }

                            public System.Int64 IncomeBenefit { get; set; }

                            public System.Int64 TaxBenefit { get; set; }
                        }

                        public System.Int64 TotalIncomeBenefit { get; set; }

                        public System.Int64 TotalTaxBenefit { get; set; }
                    }

                    /// <summary>
                    /// This type has the same shape as PTIOthersGrossDtlsJson but is a separate
                    /// type, so each list accepts only its own element class.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public System.String SourceDescription { get; set; }

                        public System.Int64 SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// TotalAmtTaxUsDTAASchOs is always written and is not summed from the
                    /// NRIDTAADtlsSchOS rows.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public System.Int64 TotalAmtTaxUsDTAASchOs { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        /// <summary>
                        /// The list has no Ignore attribute, so a null list is written as null
                        /// under default settings and an empty list as [].
                        /// </summary>
                        public class NRIOsDTAAJson
                        {
                            public System.Collections.Generic.List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            /// <summary>
                            /// Amounts are Int64 while the three rates are Double; nothing here
                            /// checks ApplicableRate against RateAsPerTreaty or RateAsPerITAct.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                public System.Int64 DTAAamt { get; set; }

                                public System.String NatureOfIncome { get; set; }

                                public System.String CountryName { get; set; }

                                public System.String CountryCodeExcludingIndia { get; set; }

                                public System.String DTAAarticle { get; set; }

                                public System.Double RateAsPerTreaty { get; set; }

                                /// <summary>
                                /// The flag and the other string fields are free text and are not
                                /// checked against any fixed set of values.
                                /// </summary>
                                public System.String TaxRescertifiedFlag { get; set; }

                                public System.String ItemNoincl { get; set; }

                                public System.Double RateAsPerITAct { get; set; }

                                public System.Double ApplicableRate { get; set; }
                            }
                        }
                    }

                    public class PTIOthersGrossDtlsJson
                    {
                        public System.String SourceDescription { get; set; }

                        public System.Int64 SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// TotDeductions is not computed from the other five fields. For example, with
                    /// Expenses 100 and Depreciation 50, TotDeductions stays 0 and is written as 0
                    /// unless the caller sets it to 150.
                    /// </summary>
                    public class DeductionsJSon
                    {
                        public System.Int64 Expenses { get; set; }

                        public System.Int64 UsrIntExp57 { get; set; }

                        public System.Int64 IntExp57 { get; set; }

                        public System.Int64 DeductionUs57iia { get; set; }

                        public System.Int64 Depreciation { get; set; }

                        public System.Int64 TotDeductions { get; set; }
                    }
                }

                /// <summary>
                /// BalanceOwnRaceHorse is not derived from Receipts and DeductSec57 here; all three
                /// are written even when zero.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public System.Int64 Receipts { get; set; }

                    public System.Int64 DeductSec57 { get; set; }

                    public System.Int64 AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Newtonsoft looks up these methods on each type, so this class needs its own
                    /// copies even though the names match those in IncOthThanOwnRaceHorseJson.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0) return true;
                        else return false;
                    }

                    public System.Int64 ProfitChargTaxUs59 { get; set; }
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0) return true;
                        else return false;
                    }

                    public System.Int64 BalanceOwnRaceHorse { get; set; }
                }

                /// <summary>
                /// This class and the seven that follow each wrap only a DateRange of the shared
                /// DateRangeTypeOSJson type. They are separate types so each can have its own place
                /// in the schema. DateRange has no Ignore attribute, so a null value is written as
                /// null by default.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115A1aiJson
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115ACJson
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115ACAJson
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115AD1iJson
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class NOT89AJson
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class IncFrmLotteryJson
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendDTAAJSon
                {
                    public ITR3U_22MainJson.ITRJSon.DateRangeTypeOSJson DateRange { get; set; }
                }
            }
            #endregion ScheduleOSJSon

            #region CF--ScheduleCYLAJSon
            /// <summary>
            /// Each income head wraps the shared IncCYLAJson. Salary, HP, the business and
            /// other-source heads, and the total sections carry Ignore and drop out when null. The
            /// seven capital-gain heads and IncOSDTAA have no attribute, so they appear as null
            /// when unset under default settings.
            /// </summary>
            public class ScheduleCYLAJSon
            {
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
                /// This member and the six capital-gain members after it have no Ignore attribute,
                /// unlike the heads above them.
                /// </summary>
                public STCG15PerJson STCG15Per { get; set; }

                public STCG30PerJson STCG30Per { get; set; }

                public STCGAppRateJson STCGAppRate { get; set; }

                public STCGDTAARateJson STCGDTAARate { get; set; }

                public LTCG10PerJson LTCG10Per { get; set; }

                public LTCG20PerJson LTCG20Per { get; set; }

                public LTCGDTAARateJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }

                /// <summary>
                /// Unlike the IncOSDTAA member of ScheduleBFLAJSon, this one is not marked Ignore.
                /// </summary>
                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff are independent stored values;
                /// nothing here sums them from the per-head IncCYLA entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Every wrapper class from here on holds the same IncCYLAJson type, so changing
                /// IncCYLAJson changes the JSON of every head at once.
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
                /// All three totals are written even when zero, since this type has no
                /// ShouldSerialize methods.
                /// </summary>
                public class TotalCurYrJson
                {
                    public System.Int64 TotHPlossCurYr { get; set; }

                    public System.Int64 TotBusLoss { get; set; }

                    public System.Int64 TotOthSrcLossNoRaceHorse { get; set; }
                }

                /// <summary>
                /// Only the three set-off fields are conditional; the before and after values are
                /// always written. For example, with IncOfCurYrUnderThatHead 500 and BusLossSetoff
                /// 200, and the caller setting IncOfCurYrAfterSetOff to 300, the output holds 500,
                /// BusLossSetoff 200 and 300, and omits the two zero set-offs.
                /// </summary>
                public class IncCYLAJson
                {
                    public System.Int64 IncOfCurYrUnderThatHead { get; set; }

                    public System.Int64 HPlossCurYrSetoff { get; set; }
                    /// <summary>
                    /// Zero leaves HPlossCurYrSetoff out of the output; any other value, including
                    /// a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    {
                        if (HPlossCurYrSetoff != 0) return true;
                        else return false;
                    }

                    public System.Int64 BusLossSetoff { get; set; }
                    /// <summary>
                    /// Same rule for BusLossSetoff: zero is left out, any non-zero value is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        if (BusLossSetoff != 0) return true;
                        else return false;
                    }

                    public System.Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                    /// <summary>
                    /// Same rule for OthSrcLossNoRaceHorseSetoff: zero is left out, any non-zero
                    /// value is written.
                    /// </summary>
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        if (OthSrcLossNoRaceHorseSetoff != 0) return true;
                        else return false;
                    }

                    public System.Int64 IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// These totals have no conditions and are written as 0 when unset; they are not
                /// summed from the heads.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public System.Int64 TotHPlossCurYrSetoff { get; set; }

                    public System.Int64 TotBusLossSetoff { get; set; }

                    public System.Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                /// <summary>
                /// Balances after set-off are stored as given, not computed from the totals above.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public System.Int64 BalHPlossCurYrAftSetoff { get; set; }

                    public System.Int64 BalBusLossAftSetoff { get; set; }

                    public System.Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
            }
            #endregion ScheduleCYLAJSon

            #region BF-- ScheduleBFLAJSon
            /// <summary>
            /// Salary uses its own two-field type with no set-off members, while every other head
            /// wraps the shared IncBFLAJSon. Salary has no Ignore attribute, so a null Salary is
            /// written as null under default settings.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                public SalaryBFLAJSon Salary { get; set; }
                public class SalaryBFLAJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
                    /// <summary>
                    /// Both amounts are always written, so a salary row shows 0 for each value that
                    /// was never set.
                    /// </summary>
                    public class SalaryOthSrcIncBFLAJson
                    {
                        public System.Int64 IncOfCurYrUndHeadFromCYLA { get; set; }

                        public System.Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                /// <summary>
                /// HP and the three heads that follow are left out when null.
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
                /// The seven capital-gain members have no Ignore attribute and appear as null when
                /// unset under default settings.
                /// </summary>
                public STCG15PerBFLAJSon STCG15Per { get; set; }

                /// <summary>
                /// The class name STCG30PerBGLAJson differs in spelling from its siblings, so use
                /// it exactly as declared when creating this member.
                /// </summary>
                public STCG30PerBGLAJson STCG30Per { get; set; }

                public STCGAppRateBFLAJson STCGAppRate { get; set; }

                public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

                public LTCG10PerBFLAJson LTCG10Per { get; set; }

                public LTCG20PerBFLAJson LTCG20Per { get; set; }

                public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }

                /// <summary>
                /// Unlike ScheduleCYLAJSon.IncOSDTAA, this member is marked Ignore and is left out
                /// when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAABFLAJson IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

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

                public class OthSrcExclRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class OthSrcRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class IncOSDTAABFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// All three totals are written even when zero, and none of them is summed from the
                /// heads.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public System.Int64 TotBFLossSetoff { get; set; }

                    public System.Int64 TotUnabsorbedDeprSetoff { get; set; }

                    public System.Int64 TotAllUs35cl4Setoff { get; set; }
                }

                /// <summary>
                /// Only BFlossPrevYrUndSameHeadSetoff is conditional. BFUnabsorbedDeprSetoff and
                /// BFAllUs35Cl4Setoff have no ShouldSerialize method, so they appear as 0 in every
                /// written head where they are unset.
                /// </summary>
                public class IncBFLAJSon
                {
                    public System.Int64 IncOfCurYrUndHeadFromCYLA { get; set; }

                    public System.Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }
                    /// <summary>
                    /// Zero leaves the key out and any non-zero value is written; the method does
                    /// not affect reading.
                    /// </summary>
                    public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        if (BFlossPrevYrUndSameHeadSetoff != 0) return true;
                        else return false;
                    }

                    public System.Int64 BFUnabsorbedDeprSetoff { get; set; }

                    public System.Int64 BFAllUs35Cl4Setoff { get; set; }

                    public System.Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                }

                /// <summary>
                /// This schedule-level amount is always written and is not derived from the heads'
                /// IncOfCurYrAfterSetOffBFLosses values.
                /// </summary>
                public System.Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }
            }
            #endregion

            #region BFC--ScheduleCFLJSon
            public partial class ScheduleCFLJSon
            {
                /// <summary>
                /// Each of the six year members is left out when null, so a year with no data
                /// produces no key at all rather than an empty object.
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
            }
            #endregion
        }
    }
}
