/*
 * Defines Newtonsoft.Json data classes nested inside ITR2U_24MainJson.ITRJson that hold the
 * ScheduleOS, ScheduleCYLA, ScheduleBFLA and ScheduleCFL sections as plain properties. The only
 * logic is three ShouldSerialize methods. Every total, balance and set-off figure is whatever the
 * caller assigns, and nothing here adds up or cross-checks amounts. Under default serializer
 * settings, whole amounts are Int64 and are written as 0 when unset. Nested objects and lists
 * marked NullValueHandling.Ignore are left out of the JSON when null. Deserializing fills the same
 * tree: absent JSON keys leave amounts at 0 and objects or lists at null, so readers must
 * null-check each nested section before descending.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;

   namespace BriteRex.API21
{
    public partial class ITR2U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleOSJson
            {
                /// <summary>
                /// NullValueHandling.Ignore drops this property from the output when it is null,
                /// and skips a JSON null for it on input, leaving the property unchanged.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }
                /// <summary>
                /// Unlike the two properties above, NOT89A has no Ignore setting, so when it is
                /// null the default serializer settings write it as an explicit JSON null rather
                /// than omitting it.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }
                /// <summary>
                /// Flat record of amounts that computes none of its own values; any sub-total or
                /// balance field here is only as correct as the value assigned to it, and each
                /// Int64 starts at 0.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
                    public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                    public Int64 DividendGross { get; set; }
                    public Int64 DividendOthThan22e { get; set; }
                    public Int64 Dividend22e { get; set; }
                    public Int64 InterestGross { get; set; }
                    public Int64 IntrstFrmSavingBank { get; set; }
                    public Int64 IntrstFrmTermDeposit { get; set; }
                    public Int64 IntrstFrmIncmTaxRefund { get; set; }
                    public Int64 NatofPassThrghIncome { get; set; }
                    public Int64 IntrstSec10XIFirstProviso { get; set; }
                    public Int64 IntrstSec10XISecondProviso { get; set; }
                    public Int64 IntrstSec10XIIFirstProviso { get; set; }
                    public Int64 IntrstSec10XIISecondProviso { get; set; }
                    public Int64 IntrstFrmOthers { get; set; }
                    public Int64 RentFromMachPlantBldgs { get; set; }
                    public Int64 Tot562x { get; set; }
                    public Int64 Aggrtvaluewithoutcons562x { get; set; }
                    public Int64 Immovpropwithoutcons562x { get; set; }
                    public Int64 Immovpropinadeqcons562x { get; set; }
                    public Int64 Anyotherpropwithoutcons562x { get; set; }
                    public Int64 Anyotherpropinadeqcons562x { get; set; }
                    public Int64 FamilyPension { get; set; }
                    public Int64 IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// Only a null list is omitted; an empty list is not null, so it is still
                    /// written as [] in the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public Int64 IncomeNotifiedOther89AOS { get; set; }

                    public Int64 IncomeNotifiedPrYr89AOS { get; set; }
                    public Int64 AnyOtherIncome { get; set; }
                    /// <summary>
                    /// When null, no OthersInc key appears; when set but with OthersIncDtls null,
                    /// it serializes as an empty object {} because its only property is also
                    /// ignored when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public Int64 IncChargeableSpecialRates { get; set; }
                    public Int64 LtryPzzlChrgblUs115BB { get; set; }
                    public Int64 IncChrgblUs115BBJ { get; set; }
                    public Int64 IncChrgblUs115BBE { get; set; }
                    public Int64 CashCreditsUs68 { get; set; }
                    public Int64 UnExplndInvstmntsUs69 { get; set; }
                    public Int64 UnExplndMoneyUs69A { get; set; }
                    public Int64 SumRecdPrYrBusTRU562xii { get; set; }
                    public Int64 SumRecdPrYrLifIns562xiii { get; set; }
                    public Int64 UnDsclsdInvstmntsUs69B { get; set; }
                    public Int64 UnExplndExpndtrUs69C { get; set; }
                    public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    /// <summary>
                    /// OthersGross is an independent Int64; serialization does not compare it with
                    /// the SourceAmount values in OthersGrossDtls, so rows of 100 and 50 next to an
                    /// OthersGross of 0 are written exactly as given.
                    /// </summary>
                    public Int64 OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public Int64 PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    /// <summary>
                    /// These two amounts are written even when 0, unlike the same-named properties
                    /// in IncFromOwnHorseJson, which are guarded by ShouldSerialize methods.
                    /// </summary>
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                    public Int64 ProfitChargTaxUs59 { get; set; }

                    public Int64 Increliefus89AOS { get; set; }
                    public Int64 BalanceNoRaceHorse { get; set; }
                  

                    
                        /// <summary>
                        /// OthersInc
                        /// </summary>
                        public class OthersIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                            /// <summary>
                            /// Each row pairs a free-text string with an amount; a null OthNatOfInc
                            /// is written as null because no Ignore setting applies inside this
                            /// row.
                            /// </summary>
                            public class OthersIncDtlsJson
                            {
                                public string OthNatOfInc { get; set; }
                                public Int64 OthAmount { get; set; }

                            }
                        }
                        /// <summary>
                        /// Tax Accumulated Balances Recoverable For Life Insurance &amp; Trade Union *Premature Exit 
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            /// <summary>
                            /// TotalIncomeBenefit and TotalTaxBenefit are stored values and are not
                            /// summed from the IncomeBenefit and TaxBenefit of the detail rows.
                            /// </summary>
                            public Int64 TotalIncomeBenefit { get; set; }
                            public Int64 TotalTaxBenefit { get; set; }
                            
                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// AssessmentYear is a plain string that is neither parsed nor
                                /// validated here, so any format supplied is written as-is.
                                /// </summary>
                                public string AssessmentYear { get; set; }
                                public Int64 IncomeBenefit { get; set; }
                                public Int64 TaxBenefit { get; set; }
                            }
                        }
                        /// <summary>
                        /// Others Gross
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            /// <summary>
                            /// A null SourceDescription is written as JSON null, since only list
                            /// and object properties in this section carry the Ignore setting.
                            /// </summary>
                            public string SourceDescription { get; set; }
                            public Int64 SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Pass Through Income
                        /// </summary>
                        public class PTIOthersGrossDtlsJson
                        {
                            /// <summary>
                            /// Same two members as OthersGrossDtlsJson but a separate type, so a
                            /// list of one cannot be assigned to the property expecting the other,
                            /// although both produce identical JSON shapes.
                            /// </summary>
                            public string SourceDescription { get; set; }
                            public Int64 SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// Income Chargeable At Special Rates
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            /// <summary>
                            /// Written as 0 by default even when NRIOsDTAA is null and no treaty
                            /// rows exist, so the total can appear without any supporting detail.
                            /// </summary>
                            public Int64 TotalAmtTaxUsDTAASchOs { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }

                            public class NRIOsDTAAJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                                /// <summary>
                                /// Treaty detail row mixing an Int64 amount, string identifiers and
                                /// double rates; unlike the Int64 amounts, the rates can carry
                                /// fractions such as 7.5.
                                /// </summary>
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public Int64 DTAAamt { get; set; }
                                    public string NatureOfIncome { get; set; }
                                    public string CountryName { get; set; }
                                    public string CountryCodeExcludingIndia { get; set; }
                                    public string DTAAarticle { get; set; }
                                    public double RateAsPerTreaty { get; set; }

                                    /// <summary>
                                    /// The flag is written only when non-empty; both null and ""
                                    /// make ShouldSerializeTaxRescertifiedFlag return false, so
                                    /// neither appears in the JSON.
                                    /// </summary>
                                    public string TaxRescertifiedFlag { get; set; }
                                    /// <summary>
                                    /// Newtonsoft.Json finds this method by the ShouldSerialize
                                    /// prefix plus the property name and calls it before writing
                                    /// TaxRescertifiedFlag; renaming either one breaks the link
                                    /// without any error, and the flag is then written even when
                                    /// null.
                                    /// </summary>
                                    public Boolean ShouldSerializeTaxRescertifiedFlag()
                                    {
                                        // Example: a value like "X" returns true and the key is
                                        // written; "" or null returns false and the key is
                                        // omitted.
                                        if (!string.IsNullOrEmpty(TaxRescertifiedFlag))
                                            return true;
                                        else
                                            return false;
                                    }

                                    public string ItemNoincl { get; set; }
                                    public double RateAsPerITAct { get; set; }
                                    /// <summary>
                                    /// RateAsPerITAct and ApplicableRate are stored independently
                                    /// of RateAsPerTreaty; no code here chooses or derives the
                                    /// applicable rate from the other two.
                                    /// </summary>
                                    public double ApplicableRate { get; set; }
                                }

                            }
                        }
                        /// <summary>
                        /// Deductions
                        /// </summary>
                        public class DeductionsJson
                        {
                            public Int64 Expenses { get; set; }
                            public Int64 UsrIntExp57 { get; set; }
                            public Int64 IntExp57 { get; set; }
                            public Int64 DeductionUs57iia { get; set; }
                            public Int64 Depreciation { get; set; }
                            /// <summary>
                            /// TotDeductions is a stored value; the serializer writes whatever was
                            /// set, even if it differs from the other five fields of this class.
                            /// </summary>
                            public Int64 TotDeductions { get; set; }
                        }




                }
                /// <summary>
                /// Smaller record in which two of the amounts are emitted only when non-zero, so a
                /// reader of the JSON cannot tell a 0 value from an absent one.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public Int64 Receipts { get; set; }
                    public Int64 DeductSec57 { get; set; }
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Called by Newtonsoft.Json before writing AmtNotDeductibleUs58: a value of 0
                    /// omits the key, while any other value, including a negative such as -10,
                    /// writes it.
                    /// </summary>
                    public Boolean ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (this.AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same rule for ProfitChargTaxUs59; deserializing JSON without this key leaves
                    /// the property at 0, so a value of 0 survives a write-then-read round trip.
                    /// </summary>
                    public Boolean ShouldSerializeProfitChargTaxUs59()
                    {
                        if (this.ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BalanceOwnRaceHorse has no guard and is written even when 0, and the class
                    /// does not derive it from the other fields.
                    /// </summary>
                    public Int64 BalanceOwnRaceHorse { get; set; }

                }
            }
            /// <summary>
            /// Each head is a separate nullable object; the heads share IncCYLAHeadJson, except HP
            /// and OthSrcExclRaceHorse, which use their own types with a narrower set of columns.
            /// </summary>
            public class ScheduleCYLAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }
                /// <summary>
                /// HP uses HPJson, whose IncCYLA has no HPlossCurYrSetoff, so that column cannot be
                /// set for this head.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJson HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCGDTAARate { get; set; }
                /// <summary>
                /// OthSrcExclRaceHorseJson's IncCYLA has no OthSrcLossNoRaceHorseSetoff, mirroring
                /// the HP case above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }
                /// <summary>
                /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff hold totals and balances that
                /// this code never computes from the head objects; all six of their amounts are set
                /// by the caller.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                

                    /// <summary>
                    /// Income of Current year - Head wise
                    /// </summary>
                    public class IncCYLAHeadJson
                    {
                        /// <summary>
                        /// A head whose IncCYLA is null serializes as {} because the wrapper's only
                        /// property is ignored when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncCYLAJson IncCYLA { get; set; }

                    
                        /// <summary>
                        /// All four amounts are independent stored values, each defaulting to 0 and
                        /// written even when 0 under default settings.
                        /// </summary>
                        public class IncCYLAJson
                        {
                            public Int64 IncOfCurYrUnderThatHead { get; set; }
                            public Int64 HPlossCurYrSetoff { get; set; }
                            public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                            public Int64 IncOfCurYrAfterSetOff { get; set; }
                        }
                    }
                    /// <summary>
                    /// HP
                    /// </summary>
                    public class HPJson
                    {
                        /// <summary>
                        /// The property keeps the JSON key IncCYLA, as in IncCYLAHeadJson, but its
                        /// type drops one column, so HP's JSON carries three amounts under that key
                        /// instead of four.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HPIncCYLAJson IncCYLA { get; set; }

                        public class HPIncCYLAJson
                        {
                            public Int64 IncOfCurYrUnderThatHead { get; set; }
                            public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                            public Int64 IncOfCurYrAfterSetOff { get; set; }
                        }
                    }
                    /// <summary>
                    /// OthSrcExclRaceHorse
                    /// </summary>
                    public class OthSrcExclRaceHorseJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }

                        public class OthSrcExclRaceHorseIncCYLAJson
                        {
                            public Int64 IncOfCurYrUnderThatHead { get; set; }
                            public Int64 HPlossCurYrSetoff { get; set; }
                            public Int64 IncOfCurYrAfterSetOff { get; set; }
                        }
                    }
                /// <summary>
                /// Total Current Year Loss fromn all heads
                /// </summary>
                public class TotalCurYrJson
                {
                    public Int64 TotHPlossCurYr { get; set; }
                    public Int64 TotOthSrcLossNoRaceHorse { get; set; }
                }
                /// <summary>
                /// Total Current Year Loss setoff
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public Int64 TotHPlossCurYrSetoff { get; set; }
                    public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                /// <summary>
                /// Loss remaining after set off
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public Int64 BalHPlossCurYrAftSetoff { get; set; }
                    public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }

            }
            /// <summary>
            /// Same head layout as ScheduleCYLAJson but with two wrapper types: Salary and
            /// OthSrcExclRaceHorse use SalaryOthSrcIncBFLAHeadJson, which has no brought-forward
            /// set-off column, and every other head uses IncBFLAHeadJson.
            /// </summary>
            public class ScheduleBFLAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson Salary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson OthSrcRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                /// <summary>
                /// IncomeOfCurrYrAftCYLABFLA is a plain Int64 without Ignore, so it appears as 0
                /// even when every head object is null and omitted.
                /// </summary>
                public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }


                    /// <summary>
                    /// Salary, Salary from Other
                    /// </summary>
                    public class SalaryOthSrcIncBFLAHeadJson
                {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

                       
                        /// <summary>
                        /// Two amounts only; copying from an IncBFLAJson into this type has no
                        /// place for BFlossPrevYrUndSameHeadSetoff, so that value must be dropped.
                        /// </summary>
                        public class SalaryOthSrcIncBFLAJson
                        {
                            public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                            public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                        }
                }
                    /// <summary>
                    /// IncBFLAHeadJson
                    /// </summary>
                    public class IncBFLAHeadJson
                {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncBFLAJson IncBFLA { get; set; }

                        
                        public class IncBFLAJson
                        {
                            public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                            public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }
                            public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                        }
                }
                    /// <summary>
                    /// Total BF losses set off
                    /// </summary>
                    public class TotalBFLossSetOffJson
                {
                        /// <summary>
                        /// TotBFLossSetoff is a single stored total and is not summed from the
                        /// heads' BFlossPrevYrUndSameHeadSetoff values.
                        /// </summary>
                        public Int64 TotBFLossSetoff { get; set; }
                }

            }
            public partial class ScheduleCFLJson
            {
                /// <summary>
                /// The four oldest year slots use LossCarryFwdWithoutLossDetailJson and the four
                /// newest use LossCarryFwdLossDetailJson, which adds OthSrcLossRaceHorseCF;
                /// assigning an object of one type to a slot of the other does not compile.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev8thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev7thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev6thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev5thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev4thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev3rdYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev2ndYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrevYrToAY { get; set; }
                /// <summary>
                /// Four summary rows share LossSummaryDetailMainJson; each is omitted when null,
                /// and none is computed from the year slots above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }


                    public class LossCarryFwdWithoutLossDetailJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }
                        public class CarryFwdWithoutLossDetailJson
                        {
                            /// <summary>
                            /// DateOfFiling is a string, so this class applies no date type or
                            /// format check to it.
                            /// </summary>
                            public string DateOfFiling { get; set; }
                            public Int64 TotalSTCGPTILossCF { get; set; }
                            public Int64 TotalLTCGPTILossCF { get; set; }
                            public Int64 TotalHPPTILossCF { get; set; }
                        }
                    }
                    public class LossCarryFwdLossDetailJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                        public class CarryFwdLossDetailJson
                        {
                            public string DateOfFiling { get; set; }
                            public Int64 TotalSTCGPTILossCF { get; set; }
                            public Int64 TotalLTCGPTILossCF { get; set; }
                            public Int64 TotalHPPTILossCF { get; set; }
                            /// <summary>
                            /// Only the newer year slots carry OthSrcLossRaceHorseCF; otherwise
                            /// this detail matches CarryFwdWithoutLossDetailJson field for field.
                            /// </summary>
                            public Int64 OthSrcLossRaceHorseCF { get; set; }
                        }
                    }
                    public partial class LossSummaryDetailMainJson
                    {
                        /// <summary>
                        /// When LossSummaryDetail is null, its key is omitted from this object's
                        /// JSON.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                    }

            }

        }
    }

}
