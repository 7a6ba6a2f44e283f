/*
 * Defines nested classes that Newtonsoft.Json maps to and from the JSON objects of ten schedules
 * (CYLA, BFLA, CFL, VIA, 80D, 80G, 80GGA, AMT, AMTC and SPI), all nested under
 * ITR2MainJson.ITRJson. The classes only hold data: amounts are long whole numbers, and dates,
 * years, flags and identifiers are strings. No property computes or checks another, so totals and
 * balances must be filled in by whoever builds the object. Two mechanisms shape the output:
 * NullValueHandling.Ignore drops null child objects, lists and strings, and ShouldSerialize
 * methods drop selected amounts at zero and strings that are null or empty. Several row types are
 * shared by more than one property, so a change to one of them changes every place it is used.
 */
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    public partial class ITR2MainJson
    {
        public partial class ITRJson
        {
            // Schedule CYLA
            public partial class ScheduleCYLAJson
            {
                // Schedule CYLA House Proper

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public HPJson HP { get; set; }

                /// <summary>
                /// HPJson only wraps IncCYLA. If HP is set but IncCYLA is null, the output is "HP":
                /// {}. If HP itself is left null, the key is dropped entirely.
                /// </summary>
                public class HPJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public HPIncCYLAJson IncCYLA { get; set; }

                    public class HPIncCYLAJson
                    {
                        /// <summary>
                        /// These long columns are value types, so NullValueHandling does not apply
                        /// to them, and they are always written, as 0 when unset. The row stores
                        /// each figure as given. IncOfCurYrAfterSetOff is not derived, so a caller
                        /// that wants 50000 − 12000 = 38000 in it must set that value itself.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long OthSrcLossNoRaceHorseSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                /// <summary>
                /// Has the same shape as HPJson, but the middle column is HPlossCurYrSetoff instead
                /// of OthSrcLossNoRaceHorseSetoff. Each row's set-off column is named after the
                /// other head's loss. Keep the two rows separate rather than merging them into one
                /// type, because the JSON keys differ.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }

                    public class OthSrcExclRaceHorseIncCYLAJson
                    {
                        /// <summary>
                        /// As in the house property row, all three amounts are always written and
                        /// are stored without any arithmetic check between them.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }

                        public long HPlossCurYrSetoff { get; set; }

                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                }

                // Schedule CYLA --> Total Column

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                /// <summary>
                /// Holds the two current-year loss totals. Nothing here sums them from the rows
                /// above, so they stay 0 unless they are assigned.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }

                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }


                // Schedule CYLA --> Total Loss Set Off Column

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }


                /// <summary>
                /// Both amounts are plain longs with no ShouldSerialize method, so a set
                /// TotalLossSetOff object always emits both keys, even when they are 0.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }


                // Schedule CYLA --> Total Loss Remaining after setoff

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                /// <summary>
                /// Holds the balances left after set-off. They are stored as given, not computed as
                /// total loss minus the set-off columns.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }



            }

            // BF Adjustment
            public class ScheduleBFLAJson
            {
                // Salaries Income from Current Year
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson Salary { get; set; }

                // Income from House Property
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson HP { get; set; }

                // STCG 15%
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG15Per { get; set; }

                // STCG 30%
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG30Per { get; set; }

                // STCG Applicable Rate
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGAppRate { get; set; }

                // STCGDTAARate
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGDTAARate { get; set; }

                // LTCG 10%
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG10Per { get; set; }

                // LTCG 20%
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG20Per { get; set; }

                // LTCGDTAARate
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCGDTAARate { get; set; }

                // Income from Other Sources excluding income from race horses
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson OthSrcExclRaceHorse { get; set; }

                // Income from Other Sources from Race Horses
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson OthSrcRaceHorse { get; set; }

                /// <summary>
                /// Wraps the single brought-forward set-off total. A null value omits the whole
                /// key, while an object holding 0 writes "TotBFLossSetoff": 0.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// Unlike the optional objects beside it, this is a plain long that is always
                /// written and defaults to 0.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                // Inner Class for Schedule BFLA --> Salary & Income from Other Sources excluding income from race horses Columns
                public class SalaryOthSrcIncBFLAHeadJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

                    /// <summary>
                    /// This row has only two columns and no BFlossPrevYrUndSameHeadSetoff. As a
                    /// result, the Salary and OthSrcExclRaceHorse rows can never carry a
                    /// brought-forward set-off amount, unlike rows of IncBFLAJson.
                    /// </summary>
                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }

                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }


                // Inner Class for Schedule BFLA --> HP, STCG 15%, STCG 30%, STCG Applicable Rate, STCG DTAA Rate, LTCG 10%, LTCG 20%, LTCG DTAA Rate & Race Horses Columns
                public class IncBFLAHeadJson
                {
                    /// <summary>
                    /// Nine properties of ScheduleBFLAJson share this type: HP, STCG15Per,
                    /// STCG30Per, STCGAppRate, STCGDTAARate, LTCG10Per, LTCG20Per, LTCGDTAARate and
                    /// OthSrcRaceHorse. Adding or renaming a member here changes the JSON of all
                    /// nine.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }

                    public class IncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }

                        /// <summary>
                        /// The three columns are independent longs. Nothing derives
                        /// IncOfCurYrAfterSetOffBFLosses from the first two, for example 40000 −
                        /// 15000.
                        /// </summary>
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }

                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                // TotalBFLossSetOff
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                }

            }

            // Schedule CFL
            public class ScheduleCFLJson
            {
                // Losses of AY 8 assessment years prior brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev8thYearFromAY { get; set; }

                // Losses of AY 7 assessment years prior brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev7thYearFromAY { get; set; }

                // Losses of AY 6 assessment years prior brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev6thYearFromAY { get; set; }

                // Losses of AY 5 assessment years prior brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev5thYearFromAY { get; set; }

                // Losses of AY 4 assessment years prior brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev4thYearFromAY { get; set; }

                // Losses of AY 3 assessment years prior brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev3rdYearFromAY { get; set; }

                // Losses of AY 2 assessment years prior brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev2ndYearFromAY { get; set; }

                // Losses of preceding assessment year  brought forward to set off in AY
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrevYrToAY { get; set; }

                /// <summary>
                /// TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, CurrentAYloss and
                /// TotalLossCFSummary all use LossSummaryDetailMainJson. They therefore serialize
                /// the same four loss keys, and none of their values is summed from the year rows
                /// here.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }

                // Adjustment of above losses in Schedule BFLA

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }


                /// <summary>
                /// Used for the 8th to 5th prior-year rows. It differs from
                /// LossCarryFwdLossDetailJson in two ways: it has no OthSrcLossRaceHorseCF member,
                /// and its TotalHPPTILossCF has no ShouldSerialize method.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// DateOfFiling has no NullValueHandling attribute, so a null value follows
                        /// the serializer's settings, which by default write "DateOfFiling": null.
                        /// Its text is not parsed or checked anywhere here.
                        /// </summary>
                        public string DateOfFiling { get; set; }

                        public long TotalSTCGPTILossCF { get; set; }

                        /// <summary>
                        /// Newtonsoft.Json calls a method named ShouldSerialize plus the property
                        /// name before writing that property. For example, TotalSTCGPTILossCF = 0
                        /// leaves the key out, while 5000 writes "TotalSTCGPTILossCF": 5000. The
                        /// method name must match the property name exactly, or the property is
                        /// always written.
                        /// </summary>
                        public bool ShouldSerializeTotalSTCGPTILossCF()
                        {
                            return (TotalSTCGPTILossCF != 0);
                        }

                        public long TotalLTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalLTCGPTILossCF()
                        {
                            // The test is != 0 rather than > 0, so negative amounts are still
                            // written.
                            return (TotalLTCGPTILossCF != 0);
                        }

                        /// <summary>
                        /// With no ShouldSerialize method, this amount is always written in the
                        /// older-year rows, including as 0. This differs from the same property in
                        /// LossCarryFwdLossDetailJson.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                    }
                }

                /// <summary>
                /// Used for the 4th prior year through the preceding year. All four amounts here
                /// are conditional. For example, a row with only TotalHPPTILossCF = 20000
                /// serializes just DateOfFiling and "TotalHPPTILossCF": 20000.
                /// </summary>
                public class LossCarryFwdLossDetailJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }

                        public long TotalSTCGPTILossCF { get; set; }

                        public bool ShouldSerializeTotalSTCGPTILossCF()
                        {
                            return (TotalSTCGPTILossCF != 0);
                        }

                        public long TotalLTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalLTCGPTILossCF()
                        {
                            return (TotalLTCGPTILossCF != 0);
                        }

                        public long TotalHPPTILossCF { get; set; }
                        /// <summary>
                        /// Omits the house property loss when it is exactly 0. In the older-year
                        /// row type, this key is always written.
                        /// </summary>
                        public bool ShouldSerializeTotalHPPTILossCF()
                        {
                            return (TotalHPPTILossCF != 0);
                        }

                        public long OthSrcLossRaceHorseCF { get; set; }
                        /// <summary>
                        /// The race-horse loss exists only in this row type, so only the 4th to
                        /// preceding-year rows can carry it, and it is written only when non-zero.
                        /// </summary>
                        public bool ShouldSerializeOthSrcLossRaceHorseCF()
                        {
                            return (OthSrcLossRaceHorseCF != 0);
                        }
                    }
                }

                // TotalOfBFLossesEarlierYrs,AdjTotBFLossInBFLA, CurrentAYloss, TotalLossCFSummary
                public class LossSummaryDetailMainJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }
                    /// <summary>
                    /// None of the summary columns has a ShouldSerialize method, so every summary
                    /// object that is set writes all four keys, with zeros included.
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

            //Schedule VIA
            public class ScheduleVIAJson
            {
                // 80C and Other Incomes inner object

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }


                /// <summary>
                /// Uses the same section columns as UsrDeductUndChapVIA but without the UsrType
                /// strings. Nothing here copies or caps values from one object into the other.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                // Schedule 80C Inner object

                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }

                    public long Section80CCC { get; set; }

                    public long Section80CCDEmployeeOrSE { get; set; }

                    public long Section80CCD1B { get; set; }

                    public long Section80CCDEmployer { get; set; }

                    public long Section80D { get; set; }

                    /// <summary>
                    /// NullValueHandling.Ignore drops only null. An empty string "" is still
                    /// written as "Section80DDUsrType": "", unlike properties guarded by
                    /// string.IsNullOrEmpty in a ShouldSerialize method.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }

                    public long Section80DD { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }

                    public long Section80U { get; set; }

                    public long Section80RRB { get; set; }

                    public long Section80QQB { get; set; }

                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }

                    /// <summary>
                    /// Stored as given. It is not summed from the Section columns above, so it
                    /// stays 0 unless it is assigned.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                // Schedule 80C Inner object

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


                    /// <summary>
                    /// Like its counterpart in UsrDeductUndChapVIAJson, this total is independent
                    /// of the columns and is always written.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }

                }

            }

            //Schedule80D
            public class Schedule80DJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                /// <summary>
                /// Both flags are strings without a NullValueHandling attribute, so null flags
                /// follow the serializer's default and are written as null. Every amount is always
                /// written. EligibleAmountOfDedn is stored, not derived from the premium, check-up
                /// and expense columns.
                /// </summary>
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// The flag's allowed values are neither listed nor validated here. Any string
                    /// passes through unchanged.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }

                    public long SelfAndFamily { get; set; }

                    public long HealthInsPremSlfFam { get; set; }

                    public long PrevHlthChckUpSlfFam { get; set; }

                    public long SelfAndFamilySeniorCitizen { get; set; }

                    public long HlthInsPremSlfFamSrCtzn { get; set; }

                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }

                    public long MedicalExpSlfFamSrCtzn { get; set; }

                    public string ParentsSeniorCitizenFlag { get; set; }

                    public long Parents { get; set; }

                    public long HlthInsPremParents { get; set; }

                    public long PrevHlthChckUpParents { get; set; }

                    public long ParentsSeniorCitizen { get; set; }

                    public long HlthInsPremParentsSrCtzn { get; set; }

                    public long PrevHlthChckUpParentsSrCtzn { get; set; }

                    public long MedicalExpParentsSrCtzn { get; set; }

                    public long EligibleAmountOfDedn { get; set; }
                }
            }

            //Schedule80G
            public class Schedule80GJson
            {
                // Don100Percent inner object

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }

                // Don50PercentNoApprReqd inner object

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }

                // Don100PercentApprReqd inner object

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }

                // Don50PercentApprReqd inner object

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }


                /// <summary>
                /// These four schedule-level totals are independent of the category objects above.
                /// Adding donees to a list does not change them.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }

                public long TotalDonationsUs80GOtherMode { get; set; }

                public long TotalDonationsUs80G { get; set; }

                public long TotalEligibleDonationsUs80G { get; set; }

                // Don100Percent metadata

                public class Don100PercentJson
                {
                    /// <summary>
                    /// A null list is omitted. An empty list is still written, as "DoneeWithPan":
                    /// [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentCash { get; set; }

                    public long TotDon100PercentOtherMode { get; set; }

                    public long TotDon100Percent { get; set; }

                    /// <summary>
                    /// Stored as given, not derived from the donation amounts.
                    /// </summary>
                    public long TotEligibleDon100Percent { get; set; }
                }

                // Don50PercentNoApprReqd metadata

                public class Don50PercentNoApprReqdJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon50PercentNoApprReqdCash { get; set; }

                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }

                    public long TotDon50PercentNoApprReqd { get; set; }

                    public long TotEligibleDon50Percent { get; set; }
                }

                // Don100PercentApprReqd metadata

                public class Don100PercentApprReqdJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentApprReqdCash { get; set; }

                    public long TotDon100PercentApprReqdOtherMode { get; set; }

                    public long TotDon100PercentApprReqd { get; set; }

                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                // Don50PercentApprReqd metadata

                public class Don50PercentApprReqdJson
                {
                    /// <summary>
                    /// Unlike the list in the other three categories, this one has no
                    /// NullValueHandling attribute. A null list therefore follows the serializer's
                    /// settings, which by default write "DoneeWithPan": null.
                    /// </summary>
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon50PercentApprReqdCash { get; set; }

                    public long TotDon50PercentApprReqdOtherMode { get; set; }

                    public long TotDon50PercentApprReqd { get; set; }

                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                // DoneeWithPan metadata

                public class DoneeWithPanJson
                {
                    /// <summary>
                    /// DoneeWithPanJson is the row type for all four donation categories, so a
                    /// change here alters the donee rows of each of them. The name and PAN strings
                    /// are written even when they are null.
                    /// </summary>
                    public string DoneeWithPanName { get; set; }

                    public string DoneePAN { get; set; }

                    /// <summary>
                    /// The same AddressDetail80GJson type appears in the 80GGA rows. Here a null
                    /// address is omitted, whereas in DonationDtlsSciRsrchRuralDevJson it has no
                    /// such attribute.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetail80GJson AddressDetail { get; set; }

                    public long DonationAmtCash { get; set; }

                    public long DonationAmtOtherMode { get; set; }

                    /// <summary>
                    /// DonationAmt is not computed from the cash and other-mode fields. For
                    /// example, 3000 in cash and 7000 by other mode leave DonationAmt at 0 unless
                    /// it is set to 10000.
                    /// </summary>
                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }

                }

            }

            // Schedule 80GGA metadata
            public class Schedule80GGAJson
            {
                /// <summary>
                /// Holds one entry per donation. A null list drops the key, and no ordering or
                /// duplicate check is applied.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                public long TotalDonationAmtCash80GGA { get; set; }

                public long TotalDonationAmtOtherMode80GGA { get; set; }

                /// <summary>
                /// Like the 80G totals, these are stored as given rather than summed over
                /// DonationDtlsSciRsrchRuralDev.
                /// </summary>
                public long TotalDonationsUs80GGA { get; set; }

                public long TotalEligibleDonationAmt80GGA { get; set; }

                // Schedule inner 80GGA metadata
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }

                    public string NameOfDonee { get; set; }

                    /// <summary>
                    /// Has no NullValueHandling attribute, so a missing address is written
                    /// according to the serializer's null handling rather than being omitted.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }

                    public string DoneePAN { get; set; }

                    public long DonationAmtCash { get; set; }

                    public string DonationAmtCashDate { get; set; }

                    /// <summary>
                    /// Drops the cash date when it is null or "". A value of " " is not empty, so
                    /// it is still written, and the date text is never parsed.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        return (!string.IsNullOrEmpty(DonationAmtCashDate));
                    }

                    public long DonationAmtOtherMode { get; set; }

                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }



                }
            }

            //Schedule Alternative Minimum Tax.
            public class ScheduleAMTJson
            {
                /// <summary>
                /// All four AMT figures are plain longs, so they are always written.
                /// TaxPayableUnderSec115JC is not derived from the other three.
                /// </summary>
                public long TotalIncItemPartBTI { get; set; }

                public long DeductionClaimUndrAnySec { get; set; }

                public long AdjustedUnderSec115JC { get; set; }

                public long TaxPayableUnderSec115JC { get; set; }
            }

            // Schedule AMTC
            public class ScheduleAMTCJson
            {

                public long TaxSection115JC { get; set; }

                public long TaxOthProvisions { get; set; }

                public long AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// Holds one row per assessment year, keyed by its AssYr string. Nothing here sorts
                /// the rows, checks for duplicate years, or sums them into the Tot fields.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                // Summary Metadata
                public string CurrAssYr { get; set; }

                public long CurrYrAmtCreditFwd { get; set; }

                public long CurrYrCreditCarryFwd { get; set; }

                public long TotAMTGross { get; set; }

                public long TotSetOffEys { get; set; }

                public long TotBalBF { get; set; }

                public long TotAmtCreditUtilisedCY { get; set; }

                /// <summary>
                /// All of the Tot fields and the current-year carry-forward fields are always
                /// written and are independent of the rows in ScheduleAMTCDtls.
                /// </summary>
                public long TotBalAMTCreditCF { get; set; }

                public long TaxSection115JD { get; set; }

                public long AmtLiabilityAvailable { get; set; }

                // Others metadata
                public class ScheduleAMTCDtlsJson
                {
                    public string AssYr { get; set; }

                    public long Gross { get; set; }

                    public long AmtCreditSetOfEy { get; set; }

                    public long AmtCreditBalBroughtFwd { get; set; }

                    public long AmtCreditUtilized { get; set; }

                    /// <summary>
                    /// BalAmtCreditCarryFwd is stored as given. It is not computed from Gross, the
                    /// set-off, the brought-forward balance or the utilised credit.
                    /// </summary>
                    public long BalAmtCreditCarryFwd { get; set; }


                }

            }

            public partial class ScheduleSPIJson
            {
                /// <summary>
                /// A null list omits the key. Each person's optional identifiers are dropped
                /// individually by the ShouldSerialize methods below.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }


                // SpecifiedPerson metadata
                public partial class SpecifiedPersonJson
                {
                    /// <summary>
                    /// The name is always written, even when it is null.
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }

                    /// <summary>
                    /// Omits the PAN key when the value is null or "". For example, PANofSpecPerson
                    /// = "" and a non-empty Aadhaar value produce only the name and the Aadhaar
                    /// key.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        return (!string.IsNullOrEmpty(PANofSpecPerson));
                    }

                    /// <summary>
                    /// The JSON key is taken from the member name as it stands, so renaming this
                    /// property, or its ShouldSerialize method, changes the output key and how it
                    /// is read back.
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }

                    /// <summary>
                    /// Follows the same null-or-empty rule as the PAN, so a person with neither
                    /// identifier serializes with only SpecifiedPersonName.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        return (!string.IsNullOrEmpty(AaadhaarOfSpecPerson));
                    }
                }


            }
        }
    }
}
