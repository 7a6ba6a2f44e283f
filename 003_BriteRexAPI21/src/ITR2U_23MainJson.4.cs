/*
 * Declares the nested data classes that Newtonsoft.Json writes and reads for several return
 * schedules: other-source income (split into IncOthThanOwnRaceHorseJson and IncFromOwnHorseJson),
 * the CYLA and BFLA set-off tables, the CFL carry-forward table and the ScheduleVIAJson
 * deductions. Nothing here computes a value. Callers fill the properties, and the serializer walks
 * the tree from ITR2U_23MainJson through ITRJson to each schedule. Reference-typed members marked
 * NullValueHandling.Ignore are left out when null, while Int64 and double members are always
 * written, so an unset amount appears as 0. With default settings each property name is its JSON
 * key, so renaming a property changes the wire format.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;



namespace BriteRex.API21
{
    public partial class ITR2U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleOSJson
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every Int64 amount in this class that has no attribute or ShouldSerialize
                    /// method is written on each serialization, as 0 when the caller never set it,
                    /// and must hold a whole number.
                    /// </summary>
                    public Int64 Immovpropwithoutcons562x { get; set; }
                    public Int64 Immovpropinadeqcons562x { get; set; }
                    public Int64 Anyotherpropwithoutcons562x { get; set; }
                    public Int64 Anyotherpropinadeqcons562x { get; set; }
                    public Int64 FamilyPension { get; set; }
                    /// <summary>
                    /// OthersIncJson only wraps the OthersIncDtls list; its JSON appears under the
                    /// OthersInc property declared further down, not at this nesting point.
                    /// </summary>
                    public class OthersIncJson
                    {
                        /// <summary>
                        /// A null list drops the key; an empty list is still written as an empty
                        /// array, so the two cases are distinct in the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// One row per other-income item, a free-text OthNatOfInc paired with its
                        /// OthAmount.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public Int64 OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// IncomeNotified89AOS and the IncomeNotified89ATypeOS list are independent
                    /// properties; no code here ties the total to the rows, so the caller keeps
                    /// them consistent.
                    /// </summary>
                    public Int64 IncomeNotified89AOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public Int64 IncomeNotifiedOther89AOS { get; set; }
                    public Int64 IncomeNotifiedPrYr89AOS { get; set; }
                    public Int64 AnyOtherIncome { get; set; }
                    /// <summary>
                    /// If OthersInc is null the whole key vanishes, rather than an object with a
                    /// null list being written.
                    /// </summary>
                    [JsonProperty(NullValueHandling =NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public Int64 IncChargeableSpecialRates { get; set; }
                    public Int64 LtryPzzlChrgblUs115BB { get; set; }
                    public Int64 IncChrgblUs115BBE { get; set; }
                    /// <summary>
                    /// The section-specific amounts from CashCreditsUs68 through
                    /// AmtBrwdRepaidOnHundiUs69D are separate fields with no link between them,
                    /// each written as 0 when unset.
                    /// </summary>
                    public Int64 CashCreditsUs68 { get; set; }
                    public Int64 UnExplndInvstmntsUs69 { get; set; }
                    public Int64 UnExplndMoneyUs69A { get; set; }
                    public Int64 UnDsclsdInvstmntsUs69B { get; set; }
                    public Int64 UnExplndExpndtrUs69C { get; set; }
                    public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }
                    /// <summary>
                    /// Holds per-year rows plus two stored totals; the totals are not summed from
                    /// the rows, so a caller editing TaxAccmltdBalRecPFDtls must also set them,
                    /// e.g. rows with IncomeBenefit 1000 and 2500 leave TotalIncomeBenefit at
                    /// whatever was assigned until the caller sets 3500.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// AssessmentYear is an unchecked string, written exactly as assigned,
                            /// and as JSON null when null under default settings.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public Int64 IncomeBenefit { get; set; }
                            public Int64 TaxBenefit { get; set; }
                        }
                        public Int64 TotalIncomeBenefit { get; set; }
                        public Int64 TotalTaxBenefit { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    /// <summary>
                    /// OthersGrossDtlsJson and PTIOthersGrossDtlsJson have identical members but
                    /// are distinct types, so a row of one cannot be placed in the other's list
                    /// without copying its two fields.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// OthersGross is stored separately from OthersGrossDtls; nothing derives it
                    /// from SourceAmount values.
                    /// </summary>
                    public Int64 OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// PassThrIncOSChrgblSplRate is stored separately from the PTIOthersGrossDtls
                    /// rows and is written even when the list is null and omitted.
                    /// </summary>
                    public Int64 PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    /// <summary>
                    /// The braces nest NRIOsDTAAJson inside this class and NRIDTAADtlsSchOSJson
                    /// inside that, despite the flat indentation; code outside must use the full
                    /// path, e.g. IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson, and
                    /// TotalAmtTaxUsDTAASchOs and NRIOsDTAA belong to this class.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                    /// <summary>
                    /// Wraps the NRIDTAADtlsSchOS row list declared at its end; its JSON sits under
                    /// IncChargblSplRateOSJson.NRIOsDTAA.
                    /// </summary>
                    public class NRIOsDTAAJson    
                    {
                    
                    /// <summary>
                    /// One treaty row; the string members other than TaxRescertifiedFlag carry no
                    /// null handling, so under default settings a null one is written as JSON null.
                    /// </summary>
                    public class NRIDTAADtlsSchOSJson
                    {
                    public Int64 DTAAamt { get; set; }
                    public string NatureOfIncome { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// RateAsPerTreaty, RateAsPerITAct and ApplicableRate are double, written as
                    /// JSON numbers even when 0; nothing here relates ApplicableRate to the other
                    /// two.
                    /// </summary>
                    public double RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus a
                    /// property name before writing that property; this one returns false when
                    /// TaxRescertifiedFlag is null or empty, so the key is omitted instead of
                    /// written, and any non-empty value is written as is. Reading JSON does not
                    /// call it.
                    /// </summary>
                    public bool ShouldSerializeTaxRescertifiedFlag()
                    {
                    if (!string.IsNullOrEmpty(TaxRescertifiedFlag))
                    return true;
                    else
                    return false;
                    }
                    public string ItemNoincl { get; set; }
                    public double RateAsPerITAct { get; set; }
                    public double ApplicableRate { get; set; }
                    }
                    /// <summary>
                    /// Lives in NRIOsDTAAJson; a null list omits the key while NRIOsDTAA itself may
                    /// still be written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                    }
                    /// <summary>
                    /// Member of IncChargblSplRateOSJson, written whenever IncChargblSplRateOS is
                    /// non-null, including when NRIOsDTAA is null and left out.
                    /// </summary>
                    public Int64 TotalAmtTaxUsDTAASchOs { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOsDTAAJson NRIOsDTAA { get; set; }
                    }
                    /// <summary>
                    /// Back at IncOthThanOwnRaceHorseJson level after the nested classes close;
                    /// written as 0 when unset.
                    /// </summary>
                    public Int64 Increliefus89AOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// The Deductions property is declared before its DeductionsJson type, which C#
                    /// allows inside a class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    /// <summary>
                    /// TotDeductions is an ordinary property; no code here derives it from
                    /// Expenses, UsrIntExp57, IntExp57, DeductionUs57iia or Depreciation, so it
                    /// serializes whatever the caller assigned.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public Int64 Expenses { get; set; }
                        /// <summary>
                        /// UsrIntExp57 and IntExp57 are separate fields and both are always
                        /// written, even when only one is used.
                        /// </summary>
                        public Int64 UsrIntExp57 { get; set; }
                        public Int64 IntExp57 { get; set; }
                        public Int64 DeductionUs57iia { get; set; }
                        public Int64 Depreciation { get; set; }
                        public Int64 TotDeductions { get; set; }
                    }
                    /// <summary>
                    /// In this class AmtNotDeductibleUs58 and ProfitChargTaxUs59 have no
                    /// ShouldSerialize methods, so 0 is written, unlike the same-named fields in
                    /// IncFromOwnHorseJson, which drop the key at 0.
                    /// </summary>
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                    public Int64 ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// BalanceNoRaceHorse is stored, not computed from the amounts above it.
                    /// </summary>
                    public Int64 BalanceNoRaceHorse { get; set; }
                }
                /// <summary>
                /// Sibling of IncOthThanOwnRaceHorseJson inside ScheduleOSJson; Receipts,
                /// DeductSec57 and BalanceOwnRaceHorse are always written, while two members are
                /// written only when non-zero.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public Int64 Receipts { get; set; }
                    public Int64 DeductSec57 { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by name to decide whether to write
                    /// AmtNotDeductibleUs58: 0 returns false and the key is left out, any other
                    /// value, negative included, is written, e.g. 0 drops the key and 1500 writes
                    /// 1500; a missing key on reading leaves the property at 0.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (this.AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }                public Int64 AmtNotDeductibleUs58 { get; set; }

                    /// <summary>
                    /// Same rule for ProfitChargTaxUs59; the method name must match the property
                    /// name exactly, so renaming either one without the other silently stops the
                    /// check and 0 is written again.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {

                        if (this.ProfitChargTaxUs59 != 0)

                            return true;
                        else
                            return false;
                    }
                    public Int64 ProfitChargTaxUs59 { get; set; }
                    public Int64 BalanceOwnRaceHorse { get; set; }
                }
            }
            /// <summary>
            /// Each income head is its own property, and heads reuse three row shapes that differ
            /// in set-off columns: IncCYLAHeadJson carries both HPlossCurYrSetoff and
            /// OthSrcLossNoRaceHorseSetoff, HPJson lacks the first, OthSrcExclRaceHorseJson lacks
            /// the second. The shape chosen for a head fixes which keys can appear under it.
            /// </summary>
            public class ScheduleCYLAJson
            {
                /// <summary>
                /// Shape shared by Salary, every STCG and LTCG head and OthSrcRaceHorse, so all of
                /// them carry both set-off keys.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    public class IncCYLAJson
                    {
                        /// <summary>
                        /// IncOfCurYrAfterSetOff is stored as given; no code here subtracts the
                        /// set-off fields from IncOfCurYrUnderThatHead.
                        /// </summary>
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 HPlossCurYrSetoff { get; set; }
                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// A null head drops its key entirely, so a head with nothing to report can be left
                /// null instead of filled with zeros.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }
                /// <summary>
                /// HP uses its own shape with no HPlossCurYrSetoff member, so that key cannot
                /// appear under HP.
                /// </summary>
                public class HPJson
                {
                    public class HPIncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HPIncCYLAJson IncCYLA { get; set; }
                }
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
                /// OthSrcExclRaceHorseJson has no OthSrcLossNoRaceHorseSetoff member; its inner
                /// class closes at the misaligned brace, and the IncCYLA property belongs to
                /// OthSrcExclRaceHorseJson.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {
                    public class OthSrcExclRaceHorseIncCYLAJson
                    { 
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 HPlossCurYrSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }
                /// <summary>
                /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff are independent objects; no
                /// code here ties their values to each other or to the per-head rows.
                /// </summary>
                public class TotalCurYrJson
                {
                    public Int64 TotHPlossCurYr { get; set; }
                    public Int64 TotOthSrcLossNoRaceHorse { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                public class TotalLossSetOffJson
                {
                    public Int64 TotHPlossCurYrSetoff { get; set; }
                    public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                public class LossRemAftSetOffJson
                {
                    public Int64 BalHPlossCurYrAftSetoff { get; set; }
                    public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }



            }

            /// <summary>
            /// Two row shapes: Salary and OthSrcExclRaceHorse use SalaryOthSrcIncBFLAHeadJson,
            /// which has no BFlossPrevYrUndSameHeadSetoff, while HP, the capital-gain heads and
            /// OthSrcRaceHorse use IncBFLAHeadJson, which has it.
            /// </summary>
            public class ScheduleBFLAJson
            {
                public class SalaryOthSrcIncBFLAHeadJson
                {
                    public class SalaryOthSrcIncBFLAJson
                    {
                        /// <summary>
                        /// IncOfCurYrAfterSetOffBFLosses is stored, not derived from
                        /// IncOfCurYrUndHeadFromCYLA.
                        /// </summary>
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson Salary { get; set; }
                public class IncBFLAHeadJson
                {
                    public class IncBFLAJson
                    {
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                        public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }
                }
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
               
                /// <summary>
                /// OthSrcExclRaceHorse reuses Salary's shape, so it cannot carry
                /// BFlossPrevYrUndSameHeadSetoff.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson OthSrcRaceHorse { get; set; }
                public class TotalBFLossSetOffJson
                {
                    public Int64 TotBFLossSetoff { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                /// <summary>
                /// IncomeOfCurrYrAftCYLABFLA is a plain Int64, always written, and not summed from
                /// the heads above.
                /// </summary>
                public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }
            }

            /// <summary>
            /// Eight year slots: the four from LossCFFromPrev8thYearFromAY to
            /// LossCFFromPrev5thYearFromAY use a type without OthSrcLossRaceHorseCF, the four from
            /// LossCFFromPrev4thYearFromAY to LossCFFromPrevYrToAY use one with it. Both types name
            /// their property CarryFwdLossDetail, so the JSON key matches across all eight.
            /// </summary>
            public class ScheduleCFLJson
            {
                public class LossCarryFwdWithoutLossDetailJson
                {
                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// DateOfFiling is an unchecked string, written exactly as assigned.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public Int64 TotalSTCGPTILossCF { get; set; }
                        public Int64 TotalLTCGPTILossCF { get; set; }
                        public Int64 TotalHPPTILossCF { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }


                }
                public class LossCarryFwdLossDetailJson
                {
                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public Int64 TotalSTCGPTILossCF { get; set; }
                        public Int64 TotalLTCGPTILossCF { get; set; }
                        public Int64 TotalHPPTILossCF { get; set; }
                        public Int64 OthSrcLossRaceHorseCF { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                }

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
                /// One shape for the four summary properties below; it always carries
                /// OthSrcLossRaceHorseCF, unlike the older year slots.
                /// </summary>
                public class LossSummaryDetailMainJson
                {
                    public class LossSummaryDetailJson
                    {
                        public Int64 TotalHPPTILossCF { get; set; }
                        public Int64 TotalSTCGPTILossCF { get; set; }
                        public Int64 TotalLTCGPTILossCF { get; set; }
                        public Int64 OthSrcLossRaceHorseCF { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                }
                /// <summary>
                /// The four summaries are stored separately; no code here totals the year slots
                /// into TotalOfBFLossesEarlierYrs or TotalLossCFSummary.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }
            }
            public partial class ScheduleVIAJson
            {
                public partial class UsrDeductUndChapVIAJson
                {

                    /// <summary>
                    /// Every Section amount is Int64 and always written, as 0 when unset.
                    /// </summary>
                    public Int64 Section80C { get; set; }
                    public Int64 Section80CCC { get; set; }
                    public Int64 Section80CCDEmployeeOrSE { get; set; }
                    public Int64 Section80CCD1B { get; set; }
                    public Int64 Section80CCDEmployer { get; set; }
                    public Int64 Section80D { get; set; }
                    /// <summary>
                    /// The type string is dropped when null; nothing here checks it against
                    /// Section80DD, so an amount can be written without it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public Int64 Section80DD { get; set; }
                    /// <summary>
                    /// Same null handling for Section80DDBUsrType, independent of the Section80DDB
                    /// amount.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public Int64 Section80DDB { get; set; }
                    public Int64 Section80E { get; set; }
                    public Int64 Section80EE { get; set; }
                    public Int64 Section80EEA { get; set; }
                    public Int64 Section80EEB { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                /// <summary>
                /// DeductUndChapVIA and UsrDeductUndChapVIA are set and omitted independently;
                /// neither is derived from the other here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
            }
        }
    }
}
