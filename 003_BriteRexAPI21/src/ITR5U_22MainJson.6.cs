/*
 * Holds data shapes that Newtonsoft.Json maps to and from nested JSON for parts of an ITR5 return:
 * schedule OS income figures, the per-head CYLA and BFLA set-off tables, and three CFL loss
 * entries. There are no methods. Code fills the public properties and the serializer reads and
 * writes them, so the JSON nesting follows each property's type; the nesting of the C# classes
 * only scopes their names. Several heads share one row type, so a change to a shared row changes
 * the JSON of every head that uses it. No class computes a total from its parts, so the code that
 * fills them must keep derived figures consistent.
 */
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {

        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                

                public partial class ScheduleOSJson
                {
                    /// <summary>
                    /// Each reference-typed member marked NullValueHandling.Ignore is left out of
                    /// the output while it is null, and a JSON null leaves it unset when read. The
                    /// five dividend wrappers below each hold only a DateRange, so a wrapper that
                    /// is never created writes no key at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiSon DividendIncUs115A1ai { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }

                    /// <summary>
                    /// Same behaviour as the three dividend members above: no object, no key in the
                    /// JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }

                    /// <summary>
                    /// Flat record of amounts for this head. Each amount is a non-nullable long, so
                    /// a field never assigned, or missing from incoming JSON, reads as 0 and under
                    /// default serializer settings is written as 0 rather than left out. Only the
                    /// attributed reference members disappear when null.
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
                        public long IntrstFrmOthers { get; set; }
                        public long RentFromMachPlantBldgs { get; set; }
                        /// <summary>
                        /// Nothing here ties Tot562x to the five 562x fields after it. Setting two
                        /// of them to 100 and 200 leaves Tot562x at 0 until code assigns 300
                        /// itself.
                        /// </summary>
                        public long Tot562x { get; set; }
                        public long Aggrtvaluewithoutcons562x { get; set; }
                        public long Immovpropwithoutcons562x { get; set; }
                        public long Immovpropinadeqcons562x { get; set; }
                        public long Anyotherpropwithoutcons562x { get; set; }
                        public long Anyotherpropinadeqcons562x { get; set; }
                        public long AnyOtherIncome { get; set; }
                        /// <summary>
                        /// Omitted from the output while null, like the other attributed members of
                        /// this record.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }
                        /// <summary>
                        /// A plain long that stands apart from IncChargblSplRateOS below. Neither
                        /// value is derived from the other.
                        /// </summary>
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
                        /// Omitted while null, so the whole nested block with its detail list and
                        /// totals appears only once an object is assigned.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        /// <summary>
                        /// OthersGross is not summed from OthersGrossDtls. The figure and the list
                        /// are set and written independently.
                        /// </summary>
                        public long OthersGross { get; set; }

                        /// <summary>
                        /// A null list is dropped from the output, but an empty list is still an
                        /// object and is written as an empty JSON array. Choosing null or empty
                        /// therefore changes the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        public long PassThrIncOSChrgblSplRate { get; set; }

                        /// <summary>
                        /// Its element type has the same two members as OthersGrossDtlsJson but is
                        /// a separate class. Elements cannot move between the two lists without
                        /// copying, although their JSON looks alike.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                        /// <summary>
                        /// Unlike its neighbours, this member has no null-handling attribute, so a
                        /// null value follows the serializer's own settings. After reading JSON
                        /// that lacks this key, Deductions is null, and code that goes straight to
                        /// Deductions.TotDeductions would throw.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }

                        public long AmtNotDeductibleUs58 { get; set; }
                        public long ProfitChargTaxUs59 { get; set; }
                        public long BalanceNoRaceHorse { get; set; }
                        
                        /// <summary>
                        /// TotalIncomeBenefit and TotalTaxBenefit are stored, not added up from the
                        /// rows. The detail list has no null-handling attribute, so its null
                        /// behaviour follows the serializer settings.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }

                            public long TotalIncomeBenefit { get; set; }
                            public long TotalTaxBenefit { get; set; }

                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// The year is a free string. The class checks neither its format
                                /// nor whether it is duplicated across rows.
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
                        /// TotalAmtTaxUsDTAASchOs is independent of the DTAAamt values in the
                        /// nested rows. For example, rows of 400 and 600 leave it at 0 unless code
                        /// sets 1000.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            public long TotalAmtTaxUsDTAASchOs { get; set; }
                            /// <summary>
                            /// No null-handling attribute here, so an unset NRIOsDTAA follows the
                            /// serializer's null setting instead of being dropped like
                            /// IncChargblSplRateOS itself.
                            /// </summary>
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }

                            public class NRIOsDTAAJson
                            {
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                                /// <summary>
                                /// One row per list entry. Its strings are taken as given, and its
                                /// numeric fields default to 0 when absent from incoming JSON.
                                /// </summary>
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public long DTAAamt { get; set; }
                                    public string NatureOfIncome { get; set; }
                                    public string CountryName { get; set; }
                                    public string CountryCodeExcludingIndia { get; set; }
                                    public long DTAAarticle { get; set; }
                                    /// <summary>
                                    /// RateAsPerTreaty is a double and keeps fractions such as 7.5,
                                    /// while RateAsPerITAct and ApplicableRate are longs and hold
                                    /// whole numbers only. Code copying one rate into another has
                                    /// to convert explicitly.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }
                                    /// <summary>
                                    /// A free string. The class accepts any value, including null.
                                    /// </summary>
                                    public string TaxRescertifiedFlag { get; set; }
                                    public string ItemNoincl { get; set; }
                                    public long RateAsPerITAct { get; set; }
                                    public long ApplicableRate { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// Row type for PTIOthersGrossDtls, with the same shape as
                        /// OthersGrossDtlsJson but a distinct type.
                        /// </summary>
                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }
                        
                        /// <summary>
                        /// TotDeductions is stored alongside the four items, not computed from
                        /// them. With Expenses 300 and Depreciation 200, it stays 0 until assigned.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            public long Expenses { get; set; }
                            public long UsrIntExp57 { get; set; }
                            public long IntExp57 { get; set; }
                            public long Depreciation { get; set; }
                            public long TotDeductions { get; set; }
                        }

                    }
                    
                    /// <summary>
                    /// Same pattern as the record above: BalanceOwnRaceHorse is not derived.
                    /// Receipts 500 and DeductSec57 200 leave it at 0 until code writes the result.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        public long Receipts { get; set; }
                        public long DeductSec57 { get; set; }
                        public long AmtNotDeductibleUs58 { get; set; }
                        public long ProfitChargTaxUs59 { get; set; }
                        public long BalanceOwnRaceHorse { get; set; }
                        
                    }
                   
                    /// <summary>
                    /// This and IncFrmLotteryJson have the same single-DateRange shape as the five
                    /// dividend wrappers, yet each is its own type. None of the seven can be
                    /// assigned where another is expected, even though their JSON is identical.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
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
                /// No member of this schedule has a null-handling attribute, so unset heads follow
                /// the serializer's null setting. Each JSON key comes from the property name, not
                /// the class name. For example, SpeculationIncome is typed SpeculativeIncJSon, so
                /// renaming a property changes the output while renaming a class does not.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    /// <summary>
                    /// The HP head uses its own row type, IncCYLAHPJson, which has no
                    /// HPlossCurYrSetoff field, so that key never appears under HP.
                    /// </summary>
                    public HPJSon HP { get; set; }

                    /// <summary>
                    /// These three heads share IncCYLABusJson, so a field added there shows up
                    /// under all three keys.
                    /// </summary>
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }

                    /// <summary>
                    /// The seven capital-gain heads, ProfitFrmRaceHorse and IncOSDTAA all use
                    /// IncCYLAJson. That makes nine heads whose JSON changes together with that one
                    /// class.
                    /// </summary>
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }

                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The key written here is OthSrcExclRaceHorseLottery, while ScheduleBFLAJson
                    /// uses OthSrcExclRaceHorse for its matching head. Code mapping one schedule
                    /// onto the other cannot match heads by key name alone.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// The three summary blocks each carry three parallel figures, which are stored
                    /// rather than summed from the head rows. TotBusLossSetoff, for instance, does
                    /// not follow the BusLossSetoff values of the heads.
                    /// </summary>
                    public TotalCurYrJson TotalCurYr { get; set; }
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                    /// <summary>
                    /// Each head wrapper adds one JSON level, so the output reads HP, then IncCYLA,
                    /// then the amounts. Dropping a wrapper class would flatten that path.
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
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                        
                    }
                    /// <summary>
                    /// Row for HP: it carries business and other-source set-off columns but no
                    /// column for its own head's loss.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                        
                    }
                    /// <summary>
                    /// Row with all three set-off columns. IncOfCurYrAfterSetOff is not computed:
                    /// 1000 under the head with set-offs of 300 and 200 leaves it at 0 until code
                    /// assigns 500.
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
                    /// Like IncCYLAJson but without OthSrcLossNoRaceHorseSetoff, so that key is
                    /// absent for the head that uses it.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Like IncCYLAJson but without BusLossSetoff. All three business heads lack
                    /// that key for this reason.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Totals matching the three set-off columns. Nothing here sums them from the
                    /// head rows.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                        
                    }
                    /// <summary>
                    /// Balances left per loss type, stored as given. Nothing enforces that they
                    /// equal the current-year loss minus the total set off.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                        
                    }
                }
                /// <summary>
                /// Mirrors the CYLA head layout with a second set of wrappers, adding one
                /// schedule-level long, IncomeOfCurrYrAftCYLABFLA, which is stored rather than
                /// derived from the head rows.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    /// <summary>
                    /// The type name is spelled BGLA, unlike its siblings, but the JSON key comes
                    /// from the property name STCG30Per, so the spelling does not reach the output.
                    /// </summary>
                    public STCG30PerBGLAJson STCG30Per { get; set; }
                    public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// This head and IncOSDTAA use IncBFLAWithPreJSon. The other twelve heads share
                    /// IncBFLAJSon.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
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
                    public class OthSrcExclRaceHorseBFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    public class OthSrcRaceHorseBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    /// <summary>
                    /// Three stored totals, independent of the matching columns in the head rows.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }
                    /// <summary>
                    /// Full BFLA row. IncOfCurYrAfterSetOffBFLosses is stored, not computed: 800
                    /// carried in from CYLA with 300 set off stays 0 until code assigns 500.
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
                    /// Same as IncBFLAJSon without BFlossPrevYrUndSameHeadSetoff, so the two heads
                    /// using it never write that key.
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
                    /// Each of the three loss entries is dropped from the output while null, so the
                    /// JSON contains only the years whose objects were assigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
                }
            }
        }
    }
}
