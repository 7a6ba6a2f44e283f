/*
 * Defines plain classes that Newtonsoft.Json converts to and from nested JSON objects for four
 * schedules. The first pairs each of its income-head properties with one IncCYLAJson record. The
 * second and third each hold a list of detail rows beside long totals. The fourth groups other
 * income, its deductions and date-range wrappers. Apart from ShouldSerialize methods, which the
 * serializer finds by name and uses to drop empty strings and zero amounts, and attributes that
 * drop null objects and lists, the classes have no logic. Totals are never computed here, so
 * callers must fill every figure before serializing.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {
            #region ScheduleCYLA
            public partial class ScheduleCYLAJSon
            {
                public string CYLAEditFlag { get; set; }
                /// <summary>
                /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the property
                /// name, and calls it before writing CYLAEditFlag. IsNullOrEmpty drops null and the
                /// empty string but not whitespace, so a single space returns true and is written.
                /// The method has no effect when reading, so a missing key just leaves the property
                /// null.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    if (string.IsNullOrEmpty(CYLAEditFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// A null Salary drops the key entirely. A non-null object whose amounts are all
                /// zero is still written in full.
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
                /// Unlike their neighbours, these five properties carry no NullValueHandling
                /// attribute. Under default settings a null value is written as JSON null rather
                /// than left out, so set them, or add the attribute deliberately.
                /// </summary>
                public STCG15PerJson STCG15Per { get; set; }
                public STCG20PerJson STCG20Per { get; set; }
                public STCG30PerJson STCG30Per { get; set; }
                public STCGAppRateJson  STCGAppRate { get; set; }
                public STCGDTAARateJson STCGDTAARate { get; set; }


                /// <summary>
                /// Same as the five properties above: there is no attribute, so a null value is
                /// written rather than omitted.
                /// </summary>
                public LTCG10PerJson LTCG10Per { get; set; }
                /// <summary>
                /// The JSON key is the property name as written, so the underscore in LTCG12_5Per
                /// appears in the output unchanged.
                /// </summary>
                public LTCG12_5PerJson LTCG12_5Per { get; set; }
                public LTCG20PerJson LTCG20Per{ get; set; }
                public LTCGDTAARateJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }
                /// <summary>
                /// IncOSDTAA has no attribute, unlike the two OthSrc properties just above it, so a
                /// null value here is written out.
                /// </summary>
                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// Once TotalCurYr exists, its three long totals are always written, including
                /// zeros.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Every wrapper class from here down to IncOSDTAAJson holds a single IncCYLA
                /// member. Each head therefore nests as an object with one IncCYLA key. The classes
                /// differ only in name, so each property gets its own type.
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
                /// None of these totals has a ShouldSerialize method, so a value of 0 is written as
                /// 0 rather than dropped.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }
                public partial class IncCYLAJson
                {
                    /// <summary>
                    /// This field is always written, even at 0, unlike the three fields after it.
                    /// Every wrapper above shares this class, so a field added here appears under
                    /// every head.
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    /// <summary>
                    /// Returns true for any non-zero value, negatives included. For example, 500 or
                    /// -500 is written, while 0 drops the key. Reading a missing key gives the long
                    /// default of 0, so the value round-trips unchanged.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    {
                        if (HPlossCurYrSetoff != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Uses the same zero rule as the field above, through its own ShouldSerialize
                    /// method.
                    /// </summary>
                    public long BusLossSetoff { get; set; }
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        if (BusLossSetoff != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Third and last zero rule in this class. A record with all three set-offs at
                    /// 0 serializes with IncOfCurYrUnderThatHead alone.
                    /// </summary>
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        if (OthSrcLossNoRaceHorseSetoff != 0)
                            return true;
                        else
                            return false;
                    }
                }
            }
            #endregion

            #region Schedule115AD
            /// <summary>
            /// Header totals are long while each detail row uses double. Newtonsoft.Json therefore
            /// writes row amounts with a decimal point, so 12 becomes 12.0, but writes totals as
            /// integers. Totals are not summed from Schedule115ADDtls here. A null list omits the
            /// key, while an empty list is written as [].
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }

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
                /// <summary>
                /// This value is stored exactly as set. Nothing here derives it from the Balance
                /// fields above or checks that they agree.
                /// </summary>
                public long TotalBalance115AD { get; set; }

                /// <summary>
                /// Holds one row per holding. The two date-like fields are plain strings, so their
                /// format is whatever the caller supplies and is not checked on read or write.
                /// </summary>
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ShareTransferredOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// The comparison is on a double. Both 0.0 and -0.0 equal 0 and are omitted,
                    /// 0.5 is written, and NaN is written because NaN != 0 is true. Only this field
                    /// of the row has a zero rule; the amounts after it are always written.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        if (NumSharesUnits != 0)
                            return true;
                        else
                            return false;
                    }
                    public double SalePricePerShareUnit { get; set; }
                    public double TotSaleValue { get; set; }
                    public double CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public double LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public double TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public double TotalDeductions { get; set; }
                    public double Balance { get; set; }
                }
            }
            #endregion

            #region ScheduleVDA
            /// <summary>
            /// The two long totals sit beside a list of rows whose amounts are also long. Nothing
            /// here sums IncomeFromVDA into either total. A null list drops its key.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }
                /// <summary>
                /// The dates and HeadUndIncTaxed are kept as strings and passed through without
                /// parsing, so the caller must format them before serializing.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }
            #endregion

            #region ScheduleOS
            /// <summary>
            /// Mixes long totals, which are always written, with grouped objects. Each of those
            /// group objects carries NullValueHandling.Ignore and is omitted when null.
            /// </summary>
            public class ScheduleOSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }

                /// <summary>
                /// This and IncChargeable are plain longs written even at 0. Nothing here derives
                /// them from the group objects.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }

                public long IncChargeable { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                /// <summary>
                /// Every long here without a ShouldSerialize method is written even at 0, so this
                /// group's JSON always contains all of those keys once the object exists.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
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

                    public long IntrstSec10XIFirstProviso { get; set; }

                    public long IntrstSec10XISecondProviso { get; set; }

                    public long IntrstSec10XIIFirstProviso { get; set; }

                    public long IntrstSec10XIISecondProviso { get; set; }

                    public long IntrstFrmOthers { get; set; }

                    public long RentFromMachPlantBldgs { get; set; }

                    /// <summary>
                    /// Tot562x is set on its own. Nothing here adds up the five fields that follow
                    /// it.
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
                    /// The list is omitted when null and written as [] when empty.
                    /// IncomeNotified89AOS beside it is not derived from the list here.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }


                    public long IncomeNotifiedOther89AOS { get; set; }

                    public long IncomeNotifiedPrYr89AOS { get; set; }

                    public long SumRecdPrYrBusTRU562xii { get; set; }

                    public long SumRecdPrYrLifIns562xiii { get; set; }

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

                    public long UnDsclsdInvstmntsUs69B { get; set; }

                    public long UnExplndExpndtrUs69C { get; set; }

                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }


                    /// <summary>
                    /// OthersGross and PassThrIncOSChrgblSplRate are plain values. The detail lists
                    /// after each of them are not summed into them here.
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
                    /// There is no attribute here, so a null Deductions is written as JSON null
                    /// rather than omitted, unlike the objects around it.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }


                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Uses the same zero rule as elsewhere: any non-zero value, negatives
                    /// included, is written. IncFromOwnHorseJson declares methods with the same
                    /// names. Newtonsoft.Json matches them per class, so each one governs only its
                    /// own property.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// These two fields have no zero rule and are always written.
                    /// </summary>
                    public long Increliefus89AOS { get; set; }

                    public long BalanceNoRaceHorse { get; set; }


                    /// <summary>
                    /// Totals sit beside per-year rows. AssessmentYear is a string, so its format
                    /// is not checked. Nothing here sums IncomeBenefit or TaxBenefit into the
                    /// totals.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }


                        public long TotalIncomeBenefit { get; set; }

                        public long TotalTaxBenefit { get; set; }

                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }

                            public long TaxBenefit { get; set; }
                        }
                    }
                    /// <summary>
                    /// This class and PTIOthersGrossDtlsJson have the same two members but are
                    /// separate types, so each list keeps its own element type.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// Nests a list two levels down. A null at either level drops that key, while
                    /// an empty list is written as [].
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson>  NRIDTAADtlsSchOS { get; set; }
                            /// <summary>
                            /// Both rate fields are doubles and are written with a decimal point.
                            /// The flag, item and country fields are free strings whose values are
                            /// not checked here.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }

                                public string NatureOfIncome { get; set; }

                                public string CountryName { get; set; }

                                public string CountryCodeExcludingIndia { get; set; }

                                public string DTAAarticle { get; set; }

                                public double RateAsPerTreaty { get; set; }

                                public string TaxRescertifiedFlag { get; set; }

                                public string ItemNoincl { get; set; }

                                public double RateAsPerITAct { get; set; }

                                public double ApplicableRate { get; set; }

                            }
                        }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }

                    }
                    /// <summary>
                    /// Every field here is always written. TotDeductions is stored as set, not
                    /// computed from the other fields.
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
                /// Receipts, DeductSec57 and BalanceOwnRaceHorse are always written; the other two
                /// are written only when non-zero.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BalanceOwnRaceHorse { get; set; }
                }

                /// <summary>
                /// Most of the date-range wrappers use DateRangeTypeOSJson with no attribute, so a
                /// null DateRange is written as JSON null.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// This class and DividendIncUs115A1aAJson use a different type, DateRangeTypeJson,
                /// and omit a null DateRange. Swapping the type changes which class is used for
                /// both reading and writing.
                /// </summary>
                public class IncFrmOnGamesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { get; set; }
                }

                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115BBDAaiiiJson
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

                /// <summary>
                /// Second of the two wrappers that use DateRangeTypeJson and leave out a null
                /// DateRange.
                /// </summary>
                public class DividendIncUs115A1aAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { get; set; }
                }

                public class DividendIncUs115ACAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115AD1iJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Has the same shape as the dividend wrappers: one DateRangeTypeOSJson, written as
                /// null when unset.
                /// </summary>
                public class NOT89AJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendDTAAJSon
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }
        }
        #endregion
    }
}
