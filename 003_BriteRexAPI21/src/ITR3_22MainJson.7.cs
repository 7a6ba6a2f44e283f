/*
 * Declares nested data classes that Newtonsoft.Json maps to and from the JSON objects of several
 * schedules under ITRJSon: detail rows for Schedule OS, the set-off tables in ScheduleCYLAJSon and
 * ScheduleBFLAJSon, and the year-by-year carry-forward slots in ScheduleCFLJSon. The classes hold
 * nothing but auto-properties and a few predicate methods, so each JSON key is the property name
 * and each level of nesting is the property's type. Output is trimmed in two ways: reference-typed
 * properties marked NullValueHandling.Ignore are left out while null, and Int64 amounts that have
 * a matching ShouldSerializeX method are left out while zero. Callers build and fill the object
 * graph and pass it to the serializer; no totals or balances are computed here, and no call order
 * is needed.
 */
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleOSJSon
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    public partial class IncChargblSplRateOSJson
                    {
                        public partial class NRIOsDTAAJson
                        {
                            public partial class NRIDTAADtlsSchOSJson
                            {
                                /// <summary>
                                /// One treaty detail row. None of its strings or doubles has a
                                /// ShouldSerialize method or a null-handling attribute, so this
                                /// class suppresses none of them; a null string is written as JSON
                                /// null unless the serializer's settings drop nulls.
                                /// </summary>
                                public string DTAAarticle
                                {
                                    get;
                                    set;
                                }
                                /// <summary>
                                /// Rates in this class are double, unlike the Int64 amounts
                                /// elsewhere in the file, so a fractional value such as 12.5 is
                                /// kept on a round trip; a zero rate is still written because
                                /// nothing here suppresses it.
                                /// </summary>
                                public double RateAsPerTreaty
                                {
                                    get;
                                    set;
                                }
                                /// <summary>
                                /// Plain string with no check on its value, so whatever text is
                                /// assigned is written as it stands.
                                /// </summary>
                                public string TaxRescertifiedFlag
                                {
                                    get;
                                    set;
                                }
                                public string ItemNoincl
                                {
                                    get;
                                    set;
                                }
                                /// <summary>
                                /// Stored separately from RateAsPerTreaty; neither rate is derived
                                /// from the other here.
                                /// </summary>
                                public double RateAsPerITAct
                                {
                                    get;
                                    set;
                                }
                                /// <summary>
                                /// Not computed from RateAsPerTreaty or RateAsPerITAct; the caller
                                /// must set it to a figure consistent with them before serializing.
                                /// </summary>
                                public double ApplicableRate
                                {
                                    get;
                                    set;
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// Pairs a free-text description with a whole-number amount; because
                    /// SourceAmount is long, a double must be cast explicitly, which truncates, so
                    /// 1500.9 becomes 1500.
                    /// </summary>
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// Long value type, so it can never be null and is written even when zero.
                        /// </summary>
                        public long SourceAmount
                        {
                            get;
                            set;
                        }
                    }
                    /// <summary>
                    /// All six amounts are long and none has a ShouldSerialize method, so zeros are
                    /// written too. TotDeductions is stored, not summed from the other five, so a
                    /// caller who changes one deduction must update the total itself.
                    /// </summary>
                    public class DeductionsJSon
                    {
                        public long Expenses
                        {
                            get;
                            set;
                        }
                        public long UsrIntExp57
                        {
                            get;
                            set;
                        }
                        public long IntExp57
                        {
                            get;
                            set;
                        }
                        public long DeductionUs57iia
                        {
                            get;
                            set;
                        }
                        public long Depreciation
                        {
                            get;
                            set;
                        }
                        public long TotDeductions
                        {
                            get;
                            set;
                        }
                    }
                }
                /// <summary>
                /// Receipts, DeductSec57 and BalanceOwnRaceHorse are written on every
                /// serialization, while AmtNotDeductibleUs58 and ProfitChargTaxUs59 are dropped
                /// when zero through their ShouldSerialize methods.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    /// <summary>
                    /// Int64 and long are the same type, so these amounts behave exactly like the
                    /// long fields in the classes above.
                    /// </summary>
                    public Int64 Receipts
                    {
                        get;
                        set;
                    }
                    public Int64 DeductSec57
                    {
                        get;
                        set;
                    }
                    public Int64 AmtNotDeductibleUs58
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by the name ShouldSerialize followed by
                    /// the property name and calls it before writing AmtNotDeductibleUs58;
                    /// returning false removes the key. With 0 the object has no
                    /// AmtNotDeductibleUs58 key, and with 2500 it has "AmtNotDeductibleUs58": 2500.
                    /// Renaming the property without renaming this method quietly ends the
                    /// suppression.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)  //your default value is 0
                            return true;
                        else
                            return false;
                    }
                    public Int64 ProfitChargTaxUs59
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Deserialization does not consult this method, so a missing key leaves the
                    /// property at its default 0 and a zero value survives a round trip. A negative
                    /// value also passes the != 0 test and is written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)  //your default value is 0
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Stored as given; nothing here derives it from Receipts and the deductions.
                    /// </summary>
                    public Int64 BalanceOwnRaceHorse
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// This class and the next seven each hold only a DateRange of type
                /// ITRJSon.DateRangeTypeOSJson. They share one shape but are distinct types, so an
                /// instance of one cannot be assigned where another is expected. DateRange has no
                /// null-handling attribute, so an unset one is written as null unless serializer
                /// settings drop nulls.
                /// </summary>
                public class DividendIncUs115BBDAJson
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
                public class DividendIncUs115A1aiJson
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
                public class DividendIncUs115ACJson
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
                public class DividendIncUs115ACAJson
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
                public class DividendIncUs115AD1iJson
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
                public class NOT89AJson
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
                public class IncFrmLotteryJson
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
                public class DividendDTAAJSon
                {
                    public ITRJSon.DateRangeTypeOSJson DateRange
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// Each income head is a wrapper holding an IncCYLAJson, so every head carries the same
            /// five amounts. Heads marked NullValueHandling.Ignore are left out while null, but the
            /// seven STCG and LTCG heads and IncOSDTAA lack the attribute, so an unset one appears
            /// as an explicit null key.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                /// <summary>
                /// The attribute works per property: a null Salary produces no Salary key at all
                /// rather than "Salary": null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryJSon Salary
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJSon HP
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJson BusProfExclSpecProf
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc
                {
                    get;
                    set;
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc
                {
                    get;
                    set;
                }
                /// <summary>
                /// From STCG15Per through LTCGDTAARate the attribute is absent, so leaving these
                /// null writes explicit null entries, unlike the heads above.
                /// </summary>
                public STCG15PerJson STCG15Per
                {
                    get;
                    set;
                }
                public STCG30PerJson STCG30Per
                {
                    get;
                    set;
                }
                public STCGAppRateJson STCGAppRate
                {
                    get;
                    set;
                }
                public STCGDTAARateJson STCGDTAARate
                {
                    get;
                    set;
                }
                public LTCG10PerJson LTCG10Per
                {
                    get;
                    set;
                }
                public LTCG20PerJson LTCG20Per
                {
                    get;
                    set;
                }
                public LTCGDTAARateJson LTCGDTAARate
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse
                {
                    get;
                    set;
                }
                /// <summary>
                /// Unlike its neighbours, this head lacks NullValueHandling.Ignore and is written
                /// as null when unset.
                /// </summary>
                public IncOSDTAAJson IncOSDTAA
                {
                    get;
                    set;
                }
                /// <summary>
                /// Holds stored totals only; they are not summed from the head rows, so the caller
                /// keeps them consistent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff
                {
                    get;
                    set;
                }
                /// <summary>
                /// Every head wrapper in this schedule has exactly one IncCYLA property; this extra
                /// level is what gives the JSON the shape Salary: { IncCYLA: { ... } }.
                /// </summary>
                public class SalaryJSon
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class HPJSon
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class BusProfExclSpecProfJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class SpeculativeIncJSon
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }

                /// <summary>
                /// Same one-property wrapper shape as the other heads; only the type name and the
                /// parent property name set it apart.
                /// </summary>
                public class SpecifiedIncJSon
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class STCG15PerJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class STCG30PerJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class STCGAppRateJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class STCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class LTCG10PerJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class LTCG20PerJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class LTCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class OthSrcExclRaceHorseJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                public class OthSrcRaceHorseJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Wraps the IncCYLAJson row for the IncOSDTAA head; its parent property is one of
                /// those written as null when unset.
                /// </summary>
                public class IncOSDTAAJson
                {
                    public IncCYLAJson IncCYLA
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Three stored totals with no ShouldSerialize methods, so each is written even
                /// when zero.
                /// </summary>
                public class TotalCurYrJson
                {
                    public Int64 TotHPlossCurYr
                    {
                        get;
                        set;
                    }
                    public Int64 TotBusLoss
                    {
                        get;
                        set;
                    }
                    public Int64 TotOthSrcLossNoRaceHorse
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Shared row for all fifteen head wrappers in this schedule.
                /// IncOfCurYrUnderThatHead and IncOfCurYrAfterSetOff are written every time, while
                /// the three set-off amounts between them are written only when nonzero. The class
                /// does not derive IncOfCurYrAfterSetOff: a caller storing 100000 with an
                /// HPlossCurYrSetoff of 30000 must assign the resulting 70000 itself.
                /// </summary>
                public class IncCYLAJson
                {
                    public Int64 IncOfCurYrUnderThatHead
                    {
                        get;
                        set;
                    }
                    public Int64 HPlossCurYrSetoff
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Because IncCYLAJson is shared, this one method controls the key in every
                    /// head. A row with HPlossCurYrSetoff 0 and BusLossSetoff 5000 is written with
                    /// IncOfCurYrUnderThatHead, BusLossSetoff and IncOfCurYrAfterSetOff but no
                    /// HPlossCurYrSetoff key.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    {
                        if (HPlossCurYrSetoff != 0)  //your default value is 0
                            return true;
                        else
                            return false;
                    }
                    public Int64 BusLossSetoff
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Same rule for BusLossSetoff: the key is present only when the value is
                    /// nonzero, including negative values.
                    /// </summary>
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        if (BusLossSetoff != 0)  //your default value is 0
                            return true;
                        else
                            return false;
                    }
                    public Int64 OthSrcLossNoRaceHorseSetoff
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Same rule for OthSrcLossNoRaceHorseSetoff; when reading JSON that lacks the
                    /// key, the property stays 0.
                    /// </summary>
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        if (OthSrcLossNoRaceHorseSetoff != 0)  //your default value is 0
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// No ShouldSerialize method, so a zero result is still written.
                    /// </summary>
                    public Int64 IncOfCurYrAfterSetOff
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Stored totals of the set-off columns across heads; nothing here adds up the
                /// IncCYLAJson rows, and all three are written even when zero.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public Int64 TotHPlossCurYrSetoff
                    {
                        get;
                        set;
                    }
                    public Int64 TotBusLossSetoff
                    {
                        get;
                        set;
                    }
                    public Int64 TotOthSrcLossNoRaceHorseSetoff
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Remaining balances are stored as given and are not computed from TotalCurYrJson
                /// minus TotalLossSetOffJson in this class.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public Int64 BalHPlossCurYrAftSetoff
                    {
                        get;
                        set;
                    }
                    public Int64 BalBusLossAftSetoff
                    {
                        get;
                        set;
                    }
                    public Int64 BalOthSrcLossNoRaceHorseAftSetoff
                    {
                        get;
                        set;
                    }
                }

            }
            /// <summary>
            /// Mirrors the CYLA layout with IncBFLAJSon rows, except that Salary uses its own
            /// two-field row and the schedule adds a TotalBFLossSetOff block and a scalar
            /// IncomeOfCurrYrAftCYLABFLA. Null handling differs from CYLA: here Salary and the
            /// seven STCG and LTCG heads lack the Ignore attribute, while IncOSDTAA has it.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                /// <summary>
                /// No NullValueHandling.Ignore here, unlike Salary in ScheduleCYLAJSon, so a null
                /// Salary is written as null unless serializer settings drop nulls.
                /// </summary>
                public SalaryBFLAJSon Salary
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPBFLAJSon HP
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncBFLAJSon SpeculativeInc
                {
                    get;
                    set;
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncBFLAJSon SpecifiedInc
                {
                    get;
                    set;
                }
                /// <summary>
                /// STCG15Per through LTCGDTAARate lack the attribute, so unset heads appear as
                /// explicit null keys.
                /// </summary>
                public STCG15PerBFLAJSon STCG15Per
                {
                    get;
                    set;
                }
                public STCG30PerBGLAJson STCG30Per
                {
                    get;
                    set;
                }
                public STCGAppRateBFLAJson STCGAppRate
                {
                    get;
                    set;
                }
                public STCGDTAARateBFLAJson STCGDTAARate
                {
                    get;
                    set;
                }
                public LTCG10PerBFLAJson LTCG10Per
                {
                    get;
                    set;
                }
                public LTCG20PerBFLAJson LTCG20Per
                {
                    get;
                    set;
                }
                public LTCGDTAARateBFLAJson LTCGDTAARate
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseBFLAJson OthSrcRaceHorse
                {
                    get;
                    set;
                }
                /// <summary>
                /// This schedule's IncOSDTAA is dropped while null, unlike the CYLA one.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAABFLAJson IncOSDTAA
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff
                {
                    get;
                    set;
                }
                /// <summary>
                /// Long value type, so it is written even when zero; it is stored, not summed from
                /// the head rows.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA
                {
                    get;
                    set;
                }
                /// <summary>
                /// Uses its own nested row type rather than IncBFLAJSon, so the Salary entry never
                /// carries set-off keys, only the two income figures.
                /// </summary>
                public class SalaryBFLAJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Declared inside SalaryBFLAJSon, so outside code names it
                    /// ScheduleBFLAJSon.SalaryBFLAJSon.SalaryOthSrcIncBFLAJson. It cannot be used
                    /// in place of IncBFLAJSon even though two of its member names match.
                    /// </summary>
                    public class SalaryOthSrcIncBFLAJson
                    {
                        /// <summary>
                        /// Neither figure has a ShouldSerialize method, so both are written even
                        /// when zero.
                        /// </summary>
                        public long IncOfCurYrUndHeadFromCYLA
                        {
                            get;
                            set;
                        }
                        public long IncOfCurYrAfterSetOffBFLosses
                        {
                            get;
                            set;
                        }
                    }
                }
                /// <summary>
                /// HPBFLAJSon and the thirteen wrappers after it share IncBFLAJSon, so any change
                /// to that row type affects all fourteen heads.
                /// </summary>
                public class HPBFLAJSon    
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class BusProfExclSpecProfBFLAJSon
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class SpeculativeIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }

                public class SpecifiedIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class STCG15PerBFLAJSon
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// The class name has no effect on the JSON; only the property name STCG30Per
                /// becomes the key, so renaming this type changes no output.
                /// </summary>
                public class STCG30PerBGLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class STCGAppRateBFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class STCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class LTCG10PerBFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class LTCG20PerBFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class LTCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class OthSrcExclRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class OthSrcRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                public class IncOSDTAABFLAJson
                {
                    public IncBFLAJSon IncBFLA
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Three stored totals with no ShouldSerialize methods; they are not summed from
                /// the IncBFLAJSon rows and are written even when zero.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public Int64 TotBFLossSetoff
                    {
                        get;
                        set;
                    }
                    public Int64 TotUnabsorbedDeprSetoff
                    {
                        get;
                        set;
                    }
                    public Int64 TotAllUs35cl4Setoff
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Only BFlossPrevYrUndSameHeadSetoff is dropped when zero. BFUnabsorbedDeprSetoff
                /// and BFAllUs35Cl4Setoff have no ShouldSerialize method and are written even as 0,
                /// unlike the CYLA row, where all three set-off amounts are conditional.
                /// </summary>
                public class IncBFLAJSon
                {
                    public Int64 IncOfCurYrUndHeadFromCYLA
                    {
                        get;
                        set;
                    }
                    public Int64 BFlossPrevYrUndSameHeadSetoff
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Picked up by name by Newtonsoft.Json. With 0 the key is omitted and with
                    /// 12000 it is written; renaming BFlossPrevYrUndSameHeadSetoff requires
                    /// renaming this method too.
                    /// </summary>
                    public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        if (BFlossPrevYrUndSameHeadSetoff != 0)  //your default value is 0
                            return true;
                        else
                            return false;
                    }
                    public Int64 BFUnabsorbedDeprSetoff
                    {
                        get;
                        set;
                    }
                    public Int64 BFAllUs35Cl4Setoff
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Stored as given; nothing here subtracts the three set-offs from
                    /// IncOfCurYrUndHeadFromCYLA.
                    /// </summary>
                    public Int64 IncOfCurYrAfterSetOffBFLosses
                    {
                        get;
                        set;
                    }
                }
            }
            public partial class ScheduleCFLJSon
            {
                /// <summary>
                /// The eleven year slots from LossCFFromPrev9thYearFromAY down to
                /// LossCFCurrentAssmntYear2021 are dropped while null, so unused years add no keys.
                /// LossCFCurrentAssmntYear2022 and the four summary blocks below lack the attribute
                /// and are written as null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY
                {
                    get;
                    set;
                }
                /// <summary>
                /// The slot classes for each year carry no year value of their own; which year a
                /// slot stands for is set only by the property it sits in.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021
                {
                    get;
                    set;
                }
                /// <summary>
                /// No Ignore attribute, so an unset value is written as
                /// "LossCFCurrentAssmntYear2022": null unless serializer settings drop nulls.
                /// </summary>
                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022
                {
                    get;
                    set;
                }
                /// <summary>
                /// This and the next three summary properties have no null-handling attribute, so a
                /// caller should assign them before serializing if null keys are not wanted.
                /// </summary>
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs
                {
                    get;
                    set;
                }
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA
                {
                    get;
                    set;
                }
                public CurrentAYlossJson CurrentAYloss
                {
                    get;
                    set;
                }
                public TotalLossCFSummaryJson TotalLossCFSummary
                {
                    get;
                    set;
                }
                /// <summary>
                /// Each of the twelve year-slot classes holds a single CarryFwdLossDetail, giving
                /// the nesting LossCFFromPrev9thYearFromAY: { CarryFwdLossDetail: { ... } }. They
                /// have identical shape but are separate types, so one cannot be assigned to
                /// another slot's property.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFFromPrev8thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFFromPrev7thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFFromPrev6thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFFromPrev5thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFFromPrev4thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFFromPrev3rdYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFFromPrev2ndYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Same single-property shape as the other slots; the parent property
                /// LossCFFromPrevYrToAY is dropped while null.
                /// </summary>
                public class LossCFFromPrevYrToAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFCurrentAssmntYearJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                public class LossCFCurrentAssmntYear2021Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Same shape as the other slots, but its parent property is not marked
                /// NullValueHandling.Ignore, so leaving it null still emits the key.
                /// </summary>
                public class LossCFCurrentAssmntYear2022Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail
                    {
                        get;
                        set;
                    }
                }
            }
        }
    }
}
