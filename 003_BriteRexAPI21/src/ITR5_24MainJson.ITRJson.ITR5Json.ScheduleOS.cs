/*
 * Defines the JSON shape of the other-sources schedule. ScheduleOSJson holds the main
 * IncOthThanOwnRaceHorseJson breakdown, the own-race-horse block, a few long totals, and nine
 * wrappers that each hold only a DateRangeTypeOSJson period split for lottery, online games and
 * several dividend categories. IncOthThanOwnRaceHorseJson in turn nests lists of free-form source
 * lines, the TaxAccumulatedBalRecPF table, a special-rate block with per-country treaty rows and a
 * deductions group. The types carry no logic, so totals such as TotOthSrcNoRaceHorse or
 * TotDeductions are stored as given and never derived from their parts here. Sections marked
 * NullValueHandling.Ignore vanish from output when null, while every long amount is always
 * written.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{   
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class ScheduleOSJson
                {
                    /// <summary>
                    /// With Ignore, a null IncOthThanOwnRaceHorse is omitted on write. A JSON null
                    /// on read is skipped, leaving the property at its current value, which is null
                    /// for a new object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    /// <summary>
                    /// The plain long totals between the optional sections are always written, 0
                    /// when unset, and nothing here keeps them equal to the sections they
                    /// summarise.
                    /// </summary>
                    public long TotOthSrcNoRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public long IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// IncFrmLottery is the one section-level reference in ScheduleOSJson without
                    /// the Ignore attribute. A null value here therefore follows the serializer's
                    /// global NullValueHandling instead of being dropped.
                    /// </summary>
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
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
                    /// This class mixes long amount fields with optional nested sections. Every
                    /// long is emitted on each write, so a consumer of the JSON cannot tell an
                    /// explicit 0 from an amount that was never set.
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
                        /// Tot562x and the five 562x fields after it are independent longs, and no
                        /// sum is enforced between them.
                        /// </summary>
                        public long Tot562x { get; set; }
                        public long Aggrtvaluewithoutcons562x { get; set; }
                        public long Immovpropwithoutcons562x { get; set; }
                        public long Immovpropinadeqcons562x { get; set; }
                        public long Anyotherpropwithoutcons562x { get; set; }
                        public long Anyotherpropinadeqcons562x { get; set; }
                        public long SumRecdPrYrBusTRU562xii { get; set; }
                        public long AnyOtherIncome { get; set; }

                        /// <summary>
                        /// OthersInc is written only when non-null, and a JSON null on read leaves
                        /// it untouched.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }

                        public long IncChargeableSpecialRates { get; set; }
                        public long LtryPzzlChrgblUs115BB { get; set; }
                        public long IncChrgblUs115BBE { get; set; }
                        public long IncChrgblUs115BBJ { get; set; }
                        public long CashCreditsUs68 { get; set; }//59TuCashCreditsU68
                        public long UnExplndInvstmntsUs69 { get; set; }
                        public long UnExplndMoneyUs69A { get; set; }
                        public long UnDsclsdInvstmntsUs69B { get; set; }
                        public long UnExplndExpndtrUs69C { get; set; }
                        public long AmtBrwdRepaidOnHundiUs69D { get; set; }

                        /// <summary>
                        /// This section is written only when set. Inside it, the
                        /// TaxAccmltdBalRecPFDtls list has no Ignore attribute, so a null list
                        /// there follows the serializer settings.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }

                        public long OthersGross { get; set; }

                        /// <summary>
                        /// A null list is omitted, while an empty list is still written as [].
                        /// OthersGross above is not recomputed from the rows' SourceAmount values.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                        public long PassThrIncOSChrgblSplRate { get; set; }

                        /// <summary>
                        /// PTIOthersGrossDtlsJson has the same two members as OthersGrossDtlsJson
                        /// but is a separate type, so rows cannot move between the two lists
                        /// without copying.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

                        /// <summary>
                        /// Deductions has no Ignore attribute and stays null until assigned. Code
                        /// reading Deductions.TotDeductions must check for null first or it throws
                        /// a NullReferenceException.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }

                        public long AmtNotDeductibleUs58 { get; set; }
                        public long ProfitChargTaxUs59 { get; set; }
                        public long BalanceNoRaceHorse { get; set; }

                        public class TaxAccumulatedBalRecPFJson
                        {
                            /// <summary>
                            /// The list holds one row per AssessmentYear string, but duplicate
                            /// years are not prevented. TotalIncomeBenefit and TotalTaxBenefit are
                            /// stored values, not sums of the rows.
                            /// </summary>
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            public long TotalIncomeBenefit { get; set; }
                            public long TotalTaxBenefit { get; set; }

                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// The year is kept as text and its format is not checked here.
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

                        public class IncChargblSplRateOSJson
                        {
                            public long TotalAmtTaxUsDTAASchOs { get; set; }

                            /// <summary>
                            /// NRIOsDTAA is a nested reference that stays null until assigned, like
                            /// the NRIDTAADtlsSchOS list inside it.
                            /// </summary>
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }

                            public class NRIOsDTAAJson
                            {
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                                public class NRIDTAADtlsSchOSJson
                                {

                                    /// <summary>
                                    /// DTAAamt and DTAAarticle are long and RateAsPerTreaty is
                                    /// double, so fractional treaty rates fit. RateAsPerITAct and
                                    /// ApplicableRate are long and hold whole numbers only, so a
                                    /// rate like 12.5 cannot be stored in them.
                                    /// </summary>
                                    public long DTAAamt { get; set; }
                                    public string NatureOfIncome { get; set; }
                                    public string CountryName { get; set; }
                                    public string CountryCodeExcludingIndia { get; set; }
                                    public long DTAAarticle { get; set; }
                                    public double RateAsPerTreaty { get; set; }
                                    /// <summary>
                                    /// TaxRescertifiedFlag, ItemNoincl and the country fields are
                                    /// free strings, with no allowed-value check on read or write.
                                    /// </summary>
                                    public string TaxRescertifiedFlag { get; set; }
                                    public string ItemNoincl { get; set; }
                                    public long RateAsPerITAct { get; set; }
                                    public long ApplicableRate { get; set; }
                                }
                            }
                        }

                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }
                            public long SourceAmount { get; set; }
                        }

                        public class DeductionsJSon
                        {
                            /// <summary>
                            /// The group's TotDeductions is a stored long like the four items
                            /// before it and is not computed from them.
                            /// </summary>
                            public long Expenses { get; set; }
                            public long UsrIntExp57 { get; set; }
                            public long IntExp57 { get; set; }
                            public long Depreciation { get; set; }
                            public long TotDeductions { get; set; }
                        }
                    }

                    /// <summary>
                    /// The race-horse block has five longs with no null handling, so each is
                    /// written even at 0. BalanceOwnRaceHorse is not derived from Receipts or the
                    /// deductions here.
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
                    /// Each of the nine wrapper classes from here down has the same single
                    /// DateRange member of type DateRangeTypeOSJson. They are distinct classes and
                    /// not assignable to one another.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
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
            }
        }
    }
}
