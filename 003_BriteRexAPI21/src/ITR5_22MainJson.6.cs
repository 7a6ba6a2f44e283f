/*
 * Defines the nested data classes that Newtonsoft.Json maps to and from the JSON of an ITR-5
 * return, covering parts of Schedule OS, the current-year and brought-forward loss set-off
 * schedules (CYLA, BFLA) and part of Schedule CFL. Data enters by deserializing JSON or by
 * assignment and leaves by serializing, each property becoming a JSON key by default and each
 * nested class a nested JSON object. The members shown are plain auto-properties that compute,
 * total or check nothing, so every balance and total is stored exactly as set. Amounts are long
 * and default to 0, while unset object and list properties stay null.
 */
using Newtonsoft.Json;
using System.Collections.Generic;


namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            /// <summary>
            /// ITR-5 Details
            /// </summary>
            public partial class ITR5Json
            {
                public partial class ScheduleOSJson
                {
                    public partial class IncOthThanOwnRaceHorseJson
                    {
                        /// <summary>Deductions</summary>
                        public DeductionsJSon Deductions { get; set; }
                        /// <summary>U/s 58: Amt not deductible</summary>
                        public long AmtNotDeductibleUs58 { get; set; }
                        /// <summary>U/s 59: Profit chargeable to tax</summary>
                        public long ProfitChargTaxUs59 { get; set; }
                        /// <summary>Balance (9 - 10)(+)/(-) 11</summary>
                        public long BalanceNoRaceHorse { get; set; }

                        /// <summary>
                        /// Groups per-year rows with two overall totals; the class has only
                        /// auto-properties, so the totals are not summed from the list and can
                        /// disagree with it unless whoever fills the object keeps them in step.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            /// <summary>
                            /// Null when the JSON has no such key or the object was built without
                            /// setting it; under default settings the serializer then writes null
                            /// rather than an empty array, so readers must handle both.
                            /// </summary>
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            /// <summary>
                            /// Set independently of the rows above; nothing here adds up
                            /// IncomeBenefit across the list.
                            /// </summary>
                            public long TotalIncomeBenefit { get; set; }
                            /// <summary>
                            /// Likewise stored as given and not derived from the TaxBenefit values
                            /// of the rows.
                            /// </summary>
                            public long TotalTaxBenefit { get; set; }
                            /// <summary>
                            /// One row per year; the year is kept as free text, so its format is
                            /// neither parsed nor checked when the JSON is read.
                            /// </summary>
                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// A string, so any text is accepted on deserialization and written
                                /// back unchanged.
                                /// </summary>
                                public string AssessmentYear { get; set; }
                                public long IncomeBenefit { get; set; }
                                public long TaxBenefit { get; set; }
                            }
                        }

                        /// <summary>
                        /// Pairs a free-text description with a whole-number amount; it has the
                        /// same shape as PTIOthersGrossDtlsJson but is a separate type, so
                        /// instances of one cannot be assigned where the other is expected.
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Holds a total plus the DTAA detail wrapper; the total is a stored value
                        /// and is not computed from the detail rows.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            /// <summary>Total</summary>
                            public long TotalAmtTaxUsDTAASchOs { get; set; }
                            /// <summary>
                            /// Null unless set or present in the input JSON, which makes the
                            /// nesting in the output {"NRIOsDTAA":{"NRIDTAADtlsSchOS":[...]}}.
                            /// </summary>
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }
                            /// <summary>
                            /// Wrapper whose only content is the list of treaty rows, adding one
                            /// more level of JSON nesting.
                            /// </summary>
                            public class NRIOsDTAAJson
                            {
                                /// <summary>
                                /// May be null or empty; each element becomes one object in the
                                /// JSON array, in list order.
                                /// </summary>
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                                /// <summary>
                                /// One treaty row; amounts and article numbers are long, so a
                                /// non-numeric JSON value for them fails deserialization, and only
                                /// RateAsPerTreaty, being double, can keep a fractional rate, while
                                /// RateAsPerITAct and ApplicableRate hold whole numbers only.
                                /// </summary>
                                public class NRIDTAADtlsSchOSJson
                                {
                                    /// <summary>DTAA Amount</summary>
                                    public long DTAAamt { get; set; }
                                    /// <summary>Nature Of Income</summary>
                                    public string NatureOfIncome { get; set; }
                                    /// <summary>Country Name</summary>
                                    public string CountryName { get; set; }
                                    /// <summary>Country Code</summary>
                                    public string CountryCodeExcludingIndia { get; set; }
                                    /// <summary>DTAA article number</summary>
                                    public long DTAAarticle { get; set; }
                                    /// <summary>Rate as per Tax Treaty</summary>
                                    public double RateAsPerTreaty { get; set; }
                                    /// <summary>Is tax returned as per DTAA(Rescertified)</summary>
                                    public string TaxRescertifiedFlag { get; set; }
                                    /// <summary>Item number under DTAA</summary>
                                    public string ItemNoincl { get; set; }
                                    /// <summary>Rate As Per Income Tax Act</summary>
                                    public long RateAsPerITAct { get; set; }
                                    /// <summary>Applicable Rate (Higher of rate</summary>
                                    public long ApplicableRate { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// Same two fields as OthersGrossDtlsJson but a distinct type, so its
                        /// values need copying field by field if moved between the two.
                        /// </summary>
                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Type of the Deductions property above; all five members are long, and
                        /// TotDeductions is not derived from the other four, so a changed component
                        /// needs its total updated by whoever sets it.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            /// <summary>Expenses other than deduction u/s 57</summary>
                            public long Expenses { get; set; }
                            /// <summary>Sec 57 : Interest on unsecured loans/borrowings</summary>
                            public long UsrIntExp57 { get; set; }
                            /// <summary>Sec 57 : Other interest expenses</summary>
                            public long IntExp57 { get; set; }
                            /// <summary>Per Circular no. 676 dated 3-10-1994</summary>
                            public long Depreciation { get; set; }
                            /// <summary>Total Deduction</summary>
                            public long TotDeductions { get; set; }
                        }
                    }
                    /// <summary>
                    /// Flat set of whole-number amounts for the own-horse case; the balance is a
                    /// stored field, and nothing here applies the formula given in its summary.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        /// <summary>Receipts</summary>
                        public long Receipts { get; set; }
                        /// <summary>Deductions u/s 57</summary>
                        public long DeductSec57 { get; set; }
                        /// <summary>U/s 58: Amt not deductible</summary>
                        public long AmtNotDeductibleUs58 { get; set; }
                        /// <summary>U/s 59: Profit chargeable to tax</summary>
                        public long ProfitChargTaxUs59 { get; set; }
                        /// <summary>Balance (1 - 2)(+)/(-) 3 </summary>
                        public long BalanceOwnRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// This and the six classes below share one shape, a single DateRange of type
                    /// DateRangeTypeOSJson, giving JSON of the form {"DateRange":{...}}; being
                    /// separate types, a DateRange object can be shared but the wrappers cannot
                    /// stand in for each other.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Same single-property shape as the dividend wrappers around it.
                    /// </summary>
                    public class IncFrmLotteryJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Same single-property shape; the JSON key is DateRange here too.
                    /// </summary>
                    public class DividendDTAAJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Same shape; the class name is used as it stands.
                    /// </summary>
                    public class DividendIncUs115A1aiSon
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
                /// Current-year set-off table: one property per income head, each a small wrapper
                /// holding an IncCYLA row, plus three summary objects; every property is a
                /// reference and stays null, written as null by default, until set.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    public HPJSon HP { get; set; }
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    /// <summary>
                    /// The JSON key follows the property name SpeculationIncome, not the type name,
                    /// so renaming the property changes the JSON.
                    /// </summary>
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    /// <summary>
                    /// Same row type as the two properties above, so all three business heads carry
                    /// the same set-off columns.
                    /// </summary>
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    /// <summary>
                    /// The capital-gains heads from here through LTCGDTAARate all use IncCYLAJson,
                    /// which has every set-off column.
                    /// </summary>
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The JSON key here is OthSrcExclRaceHorseLottery, while ScheduleBFLA uses
                    /// OthSrcExclRaceHorse for the matching head, so the two schedules do not share
                    /// a key for it.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    /// <summary>
                    /// Property name and type name differ; the serialized key is
                    /// ProfitFrmRaceHorse.
                    /// </summary>
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// The three summary objects below hold stored totals; nothing here checks that
                    /// they match the sums of the head rows.
                    /// </summary>
                    public TotalCurYrJson TotalCurYr { get; set; }
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                    /// <summary>
                    /// Each wrapper exists to nest its row under an IncCYLA key, e.g.
                    /// {"HP":{"IncCYLA":{...}}}.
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
                    /// <summary>
                    /// One of several wrappers that differ only in name; all carry an IncCYLAJson
                    /// row.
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
                    /// The only wrapper in this schedule that uses IncCYLAOSJson, which has no
                    /// OthSrcLossNoRaceHorseSetoff column.
                    /// </summary>
                    public class OthSrcExclRaceHorseJson
                    {
                        public IncCYLAOSJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Uses the full IncCYLAJson row, unlike the other-sources wrapper above.
                    /// </summary>
                    public class OthSrcRaceHorseJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    public class IncOSDTAAJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Current-year loss amounts per loss type; the three fields line up with the
                    /// three set-off columns in the row types below.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// Row for the HP head: it has no HPlossCurYrSetoff column, so no key of that
                    /// name is read or written for this head.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Full row with all three set-off columns; an unset column is 0, not absent,
                    /// under default settings.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Row lacking OthSrcLossNoRaceHorseSetoff; by default Newtonsoft ignores a
                    /// JSON key with no matching property, so such a value in the input is dropped.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Row for the business heads, lacking BusLossSetoff; the column for the row's
                    /// own loss type is left out, as in the HP and other-sources rows.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Column totals across the heads, kept as stored values.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }
                    /// <summary>
                    /// Balances left after set-off, again stored as set and not computed from the
                    /// totals above.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }

                }
                /// <summary>
                /// Brought-forward set-off table, built like ScheduleCYLA but with IncBFLA rows and
                /// one long total at the end.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    public STCG30PerBGLAJson STCG30Per { get; set; }
                    public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// Key is OthSrcExclRaceHorse here, unlike the longer key used for this head in
                    /// ScheduleCYLA.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    /// <summary>
                    /// Property name differs from the type name; the JSON key is
                    /// ProfitFrmRaceHorse.
                    /// </summary>
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// A plain long, so it is 0 until set and is never derived from the rows above.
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
                    /// Uses the shorter IncBFLAWithPreJSon row, as does IncOSDTAABFLAJson below;
                    /// the other heads use IncBFLAJSon.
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
                    /// Same shorter row type as the other-sources wrapper above.
                    /// </summary>
                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    /// <summary>
                    /// Three stored totals that line up with the three set-off columns of
                    /// IncBFLAJSon.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }
                    /// <summary>
                    /// Full brought-forward row: the income carried in from CYLA, three set-off
                    /// columns and the result, each set independently.
                    /// </summary>
                    public class IncBFLAJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    /// <summary>
                    /// Same as IncBFLAJSon without BFlossPrevYrUndSameHeadSetoff, so that key is
                    /// never written and, by default, is ignored if present in input.
                    /// </summary>
                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore means a null year object is left out of the
                    /// serialized JSON, and an explicit null in input leaves the property
                    /// unchanged; the same holds for each year property down to
                    /// LossCFCurrentAssmntYear2022.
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                    /// <summary>
                    /// The two year-specific current-year properties carry the same attribute, so
                    /// either can be left null and then disappears from output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                    /// <summary>
                    /// No attribute from here on, so these six properties follow the serializer's
                    /// own null handling, by default writing null when unset.
                    /// </summary>
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                    /// <summary>
                    /// Holds one summary object whose seven long fields are written as 0 when unset
                    /// rather than omitted.
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        /// <summary>
                        /// Nested inside CurrentYearLossCFJson, so it is a different type from the
                        /// LossSummaryDetailJson in CurrentYearDistrUnitHolderJson despite the same
                        /// name; code outside must qualify which one it means.
                        /// </summary>
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public long LossFrmSpecBusCF { get; set; }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same wrapper shape as CurrentYearLossCFJson but with its own, smaller detail
                    /// type.
                    /// </summary>
                    public class CurrentYearDistrUnitHolderJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        /// <summary>
                        /// Has four of the seven fields of the other LossSummaryDetailJson; keys
                        /// missing from this type are dropped on deserialization by default.
                        /// </summary>
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }
                }

            }
        }
    }

}
