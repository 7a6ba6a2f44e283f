/*
 * Declares the Newtonsoft.Json data shapes for several return schedules nested under
 * ITR2_24MainJson.ITRJson: ScheduleOSJson detail, ScheduleCYLAJson, ScheduleBFLAJson,
 * ScheduleCFLJson, ScheduleVIAJson and Schedule80DJson. The classes only hold values. Data enters
 * and leaves through Newtonsoft serialization, and each schedule reaches its nested detail objects
 * through properties. Nested objects, lists and strings marked NullValueHandling.Ignore are left
 * out of the output when null, but plain long fields are always written, zeros included. Three
 * ShouldSerialize methods drop particular fields when they are zero or empty. Nothing here
 * validates figures or computes totals, so callers must fill them and keep them consistent.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleOSJson
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// When IncChargblSplRateOS or Deductions is null, its key is left out of the
                    /// output. On reading, a JSON null leaves the property at its current value
                    /// rather than overwriting it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }

                    /// <summary>
                    /// These four amounts have no attribute and no ShouldSerialize method, so they
                    /// are written even when zero. The same-named AmtNotDeductibleUs58 and
                    /// ProfitChargTaxUs59 in IncFromOwnHorseJson are dropped at zero instead.
                    /// </summary>
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long Increliefus89AOS { get; set; }
                    public long BalanceNoRaceHorse { get; set; }

                    /// <summary>
                    /// Wraps a list of description and amount rows. A null list is omitted, but an
                    /// empty list is still written as [] because Ignore only tests for null.
                    /// </summary>
                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// TotalIncomeBenefit and TotalTaxBenefit are stored beside the detail rows,
                    /// and nothing here sums the rows into them. A caller changing the list must
                    /// update the totals itself.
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
                            /// AssessmentYear is a free string, and no format is checked here.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                    }
                    /// <summary>
                    /// OthersGrossDtlsJson and PTIOthersGrossDtlsJson below have identical members
                    /// but are distinct types. One cannot be assigned where the other is expected,
                    /// and an edit to one does not carry over to the other.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// TotalAmtTaxUsDTAASchOs is always written. The NRIOsDTAA block appears only
                    /// when it is set.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        /// <summary>
                        /// Holds the per-item list under the key NRIDTAADtlsSchOS. A null list
                        /// removes the key, while an empty list is written as [].
                        /// </summary>
                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            public class NRIDTAADtlsSchOSJson
                            {
                                /// <summary>
                                /// One row per treaty-taxed item. Under default settings the JSON
                                /// keys are the property names as written, so renaming a property
                                /// changes the output key.
                                /// </summary>
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCodeExcludingIndia { get; set; }
                                /// <summary>
                                ///When there is any reference in the original DTAA agreement 
                                ///on the article no. or letter need to mentioned here.
                                /// Example :Article 10 ,Article-10 Point no 2a
                                /// </summary>
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// The rates are double while the amounts are long, so fractional
                                /// percentages such as 7.5 survive.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Newtonsoft pairs this method with TaxRescertifiedFlag by its
                                /// name and calls it before writing. It returns false for null or
                                /// "", so the key is omitted instead of being written as null or an
                                /// empty string. It affects writing only: reading JSON without the
                                /// key leaves the flag null. Renaming either the method or the
                                /// property silently breaks the pairing.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    return !string.IsNullOrEmpty(TaxRescertifiedFlag);
                                }
                                /// <summary>
                                /// Item No. of the original incorporated DTAA agreement
                                /// </summary>
                                public string ItemNoincl { get; set; }
                                /// <summary>
                                /// Rate as per IT Act(as per Sec 115A,115AB/115AC)
                                /// </summary>
                                public double RateAsPerITAct { get; set; }
                                /// <summary>
                                /// 	Applicable Rate(Higher of RateAsPerITAct and RateAsPerTreaty)
                                /// </summary>
                                public double ApplicableRate { get; set; }

                            }
                        }
                    }
                    /// <summary>
                    /// TotDeductions is stored separately and is not derived from the five other
                    /// fields. All six are written even when zero.
                    /// </summary>
                    public class DeductionsJson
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
                /// Receipts, DeductSec57 and BalanceOwnRaceHorse are always written. The two
                /// amounts guarded by ShouldSerialize methods appear only when nonzero.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    /// <summary>
                    /// Returns false only when the value is exactly 0, so negative amounts are
                    /// still written. For example, 0 leaves the key absent, while -5 writes
                    /// "AmtNotDeductibleUs58": -5. When the key is absent on reading, the long
                    /// stays at 0, so a zero value round-trips unchanged.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        return (AmtNotDeductibleUs58) == 0 ? false : true;
                    }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Uses the same pattern as the method above. The ternary is equivalent to
                    /// ProfitChargTaxUs59 != 0, so the key is written for any nonzero value,
                    /// negative included.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        return (ProfitChargTaxUs59) == 0 ? false : true;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long BalanceOwnRaceHorse { get; set; }
                }
            }
            /// <summary>
            /// Holds one property per income head. Nine of them share IncCYLAHeadJson, while HP and
            /// OthSrcExclRaceHorse each use their own type. Every property ignores null, so a head
            /// that is never assigned disappears from the output entirely.
            /// </summary>
            public class ScheduleCYLAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                /// <summary>
                /// Every head using this type serializes as an object with a single IncCYLA key. If
                /// a head is assigned but its IncCYLA is left null, the head is written as an empty
                /// object {}.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }
                    public class IncCYLAJson
                    {
                        /// <summary>
                        /// These four figures are stored as given, and no arithmetic links
                        /// IncOfCurYrUnderThatHead, the two set-off amounts and
                        /// IncOfCurYrAfterSetOff here.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// Keeps the IncCYLA wrapper key but lacks HPlossCurYrSetoff, so a house-property
                /// set-off figure can never appear under the HP head.
                /// </summary>
                public class HPJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HPIncCYLAJson IncCYLA { get; set; }
                    public class HPIncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// Mirrors HPJson in reverse: it has HPlossCurYrSetoff but no
                /// OthSrcLossNoRaceHorseSetoff field.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }
                    public class OthSrcExclRaceHorseIncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// TotalCurYrJson, TotalLossSetOffJson and LossRemAftSetOffJson each hold a pair of
                /// totals. Nothing here computes the remaining balance from the other two, so the
                /// caller must keep all three consistent.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
            }
            /// <summary>
            /// Salary and OthSrcExclRaceHorse use SalaryOthSrcIncBFLAHeadJson, which has no
            /// BFlossPrevYrUndSameHeadSetoff field. The other nine heads use IncBFLAHeadJson, which
            /// has one.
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
                /// This is the only plain value at this level. It is always written, even as 0, and
                /// it is not computed from the heads.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// Serializes as an object with an IncBFLA key holding two amounts. A null IncBFLA
                /// leaves the head as {}.
                /// </summary>
                public class SalaryOthSrcIncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                /// <summary>
                /// Has the same wrapper key as SalaryOthSrcIncBFLAHeadJson, with an extra field for
                /// the brought-forward loss set off against the head.
                /// </summary>
                public class IncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }
                    public class IncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                /// <summary>
                /// Holds one total. Nothing here sums the per-head set-off fields into it.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                }
            }
            /// <summary>
            /// The 8th to 5th earlier-year slots use LossCarryFwdWithoutLossDetailJson, which has
            /// no OthSrcLossRaceHorseCF. The 4th earlier year through the previous year use
            /// LossCarryFwdLossDetailJson, which has that field. The last four properties share
            /// LossSummaryDetailMainJson. Any slot left null is omitted.
            /// </summary>
            public class ScheduleCFLJson
            {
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }
                #region Inner Classes
                /// <summary>
                /// Wraps the detail under the key CarryFwdLossDetail, the same key
                /// LossCarryFwdLossDetailJson uses, so both year types produce the same outer
                /// shape.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }
                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// DateOfFiling is a string with no format check. When null, it is written
                        /// as JSON null under default settings because it carries no Ignore
                        /// attribute.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                    }
                }
                /// <summary>
                /// Adds OthSrcLossRaceHorseCF to the carried-forward fields of the type above. That
                /// field exists only for the four most recent year slots.
                /// </summary>
                public class LossCarryFwdLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }
                /// <summary>
                /// Holds the same four loss amounts as LossCarryFwdLossDetailJson, without
                /// DateOfFiling. The summary rows in ScheduleCFLJson reuse it, and none of them is
                /// computed from the year slots here.
                /// </summary>
                public class LossSummaryDetailMainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }
                    public class LossSummaryDetailJson
                    {
                        public long TotalHPPTILossCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }
                #endregion
            }
            /// <summary>
            /// Holds two parallel deduction blocks, UsrDeductUndChapVIA and DeductUndChapVIA. Each
            /// is omitted when null, and no code here copies, caps or compares values between them.
            /// </summary>
            public class ScheduleVIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                /// <summary>
                /// Unlike DeductUndChapVIAJson, this block carries three UsrType strings alongside
                /// the amounts. Its long fields are always written, zeros included.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    /// <summary>
                    /// This string is omitted when null. An empty string is still written as ""
                    /// because Ignore only tests for null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public long Section80DD { get; set; }
                    /// <summary>
                    /// Follows the same null rule as Section80DDUsrType and pairs with the
                    /// Section80DDB amount.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// Follows the same null rule and pairs with the Section80U amount.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public long Section80U { get; set; }
                    public long Section80RRB { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Stored as given, not summed from the section fields above.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Has the same long fields as UsrDeductUndChapVIAJson but no UsrType strings, so a
                /// type chosen in the other block is never repeated here.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80RRB { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Like its counterpart in the other block, this total is not derived from the
                    /// sections above.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
            }
            public partial class Schedule80DJson
            {
                /// <summary>
                /// When null, the key is omitted and the Schedule80DJson object is written as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public partial class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// SeniorCitizenFlag has no Ignore attribute, so a null value is written as
                    /// JSON null under default settings.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// These five amounts are always written, zero included. The self-and-family
                    /// figures and the senior-citizen figures are separate fields, and nothing here
                    /// chooses between them based on SeniorCitizenFlag.
                    /// </summary>
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                }
            }
        }
    }
}
