/*
 * Plain data classes nested inside ITR2_26MainJson.ITRJson that Newtonsoft.Json writes to JSON and
 * reads back from JSON. Their only logic decides which members appear in the output. Two
 * mechanisms do this. [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a member
 * only when it is null. A public bool ShouldSerializeX() method, which the serializer calls before
 * writing X, drops the member whenever it returns false; the ones here drop a long equal to 0 or a
 * string that is null or empty. Members with neither mechanism, including most long totals, are
 * always written, 0 included. The nesting mirrors the JSON shape: outer schedule classes hold
 * wrapper objects, which hold detail objects or lists.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Schema.Generation;

namespace BriteRex.API21
{
    public partial class ITR2_26MainJson
    {

        public partial class ITRJson 
        {

            public partial class ScheduleCFLJson
            {
                /// <summary>
                /// Each of these eight slots is written only when assigned, so a null slot leaves
                /// its key out instead of writing null. The first four use the carry-forward detail
                /// type and the last four the summary type, and the two types drop different
                /// amounts when they are zero.
                /// </summary>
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

                /// <summary>
                /// Wrapper with the same single-member shape as LossCarryFwdLossDetailJson. Its
                /// detail type has no race-horse amount, and it drops each of its three totals when
                /// that total is zero.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// Has no Ignore attribute or ShouldSerialize method, so a null date is
                        /// written as an explicit JSON null. The string is stored and written as
                        /// given, with no format check in this class.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls this before writing TotalSTCGPTILossCF. Any
                        /// nonzero value keeps the key, negative ones included: 5000 is written and
                        /// so is -1, while 0 drops the key. When the JSON is read back with the key
                        /// absent, the long keeps its default of 0, so the value survives a round
                        /// trip.
                        /// </summary>
                        public bool ShouldSerializeTotalSTCGPTILossCF()
                        {
                            if (TotalSTCGPTILossCF != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TotalLTCGPTILossCF { get; set; }
                        /// <summary>
                        /// Uses the same zero test as the short-term total, and the three totals
                        /// are checked independently. For example, a detail with only
                        /// TotalHPPTILossCF = 200 serializes to DateOfFiling plus that one amount.
                        /// </summary>
                        public bool ShouldSerializeTotalLTCGPTILossCF()
                        {
                            if (TotalLTCGPTILossCF != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TotalHPPTILossCF { get; set; }
                        /// <summary>
                        /// Drops the house-property total when it is exactly 0. If all three totals
                        /// are 0, only DateOfFiling remains in the object, written as null when it
                        /// is unset.
                        /// </summary>
                        public bool ShouldSerializeTotalHPPTILossCF()
                        {
                            if (TotalHPPTILossCF != 0)
                                return true;
                            else
                                return false;
                        }
                    }
                }
                /// <summary>
                /// Type used by the four earlier-year slots of ScheduleCFLJson. Its
                /// CarryFwdLossDetail member is left out when null.
                /// </summary>
                public class LossCarryFwdLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Unlike the variant without a loss amount, these three totals have no
                        /// ShouldSerialize method, so they are written even when 0. Only
                        /// OthSrcLossRaceHorseCF below is suppressed at zero.
                        /// </summary>
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                        /// <summary>
                        /// Drops the race-horse amount when it is exactly 0. A detail with every
                        /// amount at 0 therefore still writes DateOfFiling and the three totals
                        /// above, each as 0.
                        /// </summary>
                        public bool ShouldSerializeOthSrcLossRaceHorseCF()
                        {
                            if (OthSrcLossRaceHorseCF != 0)
                                return true;
                            else
                                return false;
                        }
                    }
                }
                /// <summary>
                /// Summary wrapper used for the four total slots of ScheduleCFLJson. Its inner
                /// object has no date and no ShouldSerialize methods.
                /// </summary>
                public class LossSummaryDetailMainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                    public class LossSummaryDetailJson
                    {
                        /// <summary>
                        /// None of the four amounts has an omission rule, so every summary object
                        /// that is present carries all four keys, zeros included.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }
            }

            /// <summary>
            /// Holds two deduction blocks. UsrDeductUndChapVIA carries extra lists, type strings
            /// and acknowledgement numbers; DeductUndChapVIA holds the same section amounts without
            /// them. Nothing here derives one block from the other or checks that they agree.
            /// </summary>
            public class ScheduleVIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                public class UsrDeductUndChapVIAJson
                {
                    /// <summary>
                    /// No long member in this class has an attribute or a ShouldSerialize method,
                    /// so all 23 amounts are written on every serialization, each as 0 when unset.
                    /// </summary>
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    /// <summary>
                    /// A null list is omitted. An empty list is not null, so it is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PensionContributionFundJson> PensionContribution80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PRANDtlsJson> PRANDtls { get; set; }
                    public long Section80D { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore drops only null, so an empty string is still
                    /// written as "". The ShouldSerialize methods elsewhere in this file also drop
                    /// empty strings; these Ignore-marked strings do not.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public long Section80DD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public long Section80DDB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string NameOfSpecDisease80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10BAAckNum { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public long Section80U { get; set; }
                    public long Section80RRB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCEAckNum { get; set; }
                    public long Section80QQB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCDAckNum { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Stored exactly as set. The class does not add up the section amounts, so
                    /// keeping this value equal to their sum depends on the code that fills the
                    /// object.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }

                    public class PensionContributionFundJson
                    {
                        public string TypeofIdentifier { get; set; }
                        public string NameofIdentifier { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// When PRANNum is null or empty, its only member is suppressed, so that list
                    /// element serializes as an empty object {}.
                    /// </summary>
                    public class PRANDtlsJson
                    {
                        public string PRANNum { get; set; }
                        public bool ShouldSerializePRANNum()
                        {
                            if (String.IsNullOrEmpty(PRANNum))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                /// <summary>
                /// Mirrors the section amounts of UsrDeductUndChapVIAJson without its lists, type
                /// strings or acknowledgement numbers. All 23 longs are always written.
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
                    public long TotalChapVIADeductions { get; set; }
                }
            }

            /// <summary>
            /// Holds a single nested block, which is written only when non-null.
            /// </summary>
            public class Schedule80DJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// Plain string with no omission rule, so null is written as JSON null. The
                    /// class does not tie this flag to which of the regular or senior-citizen
                    /// amounts below are filled.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }

                    /// <summary>
                    /// Each of the four detail blocks is dropped when null. Inside them, however,
                    /// the Sch80DInsDtls list has no attribute, so a block that is present with a
                    /// null list writes "Sch80DInsDtls": null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }

                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }

                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }

                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }

                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Not derived from the amounts above in this class; it is written exactly as
                    /// assigned.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                    /// <summary>
                    /// The four detail classes share the same two members and differ only in type
                    /// name. One block therefore cannot be assigned to another slot; its contents
                    /// must be copied into an instance of the other type.
                    /// </summary>
                    public class Sec80DSelfFamHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        /// <summary>
                        /// Stored as set rather than summed from the HealthInsAmt values in the
                        /// list. For example, policies of 12000 and 8000 do not make this 20000
                        /// automatically.
                        /// </summary>
                        public long TotalPayments { get; set; }
                    }
                    public class Sec80DSelfFamSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public class Sec80DParentsHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public class Sec80DParentsSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    /// <summary>
                    /// Shared element type for all four insurer lists. None of its members has an
                    /// omission rule, so a null insurer name or policy number is written as null.
                    /// </summary>
                    public class Sch80DInsDtlsJson
                    {
                        public string InsurerName { get; set; }
                        public string PolicyNo { get; set; }
                        public long HealthInsAmt { get; set; }
                    }
                }
            }

            /// <summary>
            /// Four donation categories, each dropped when null, followed by four overall totals
            /// that are always written. This class does not sum the overall totals from the
            /// category totals.
            /// </summary>
            public class Schedule80GJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// DoneeWithPan is omitted when null, and the four category totals below are always
                /// written.
                /// </summary>
                public class Don100PercentJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                public class Don50PercentNoApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                /// <summary>
                /// Unlike the other three categories, DoneeWithPan here has no Ignore attribute. A
                /// block that is present with a null list therefore writes "DoneeWithPan": null
                /// instead of omitting the key.
                /// </summary>
                public class Don50PercentApprReqdJson
                {
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// Shared element type for the donee lists of all four donation categories.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// Has no omission rule, so a donee without an address object is written with
                    /// "AddressDetail": null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// The cash, other-mode, total and eligible amounts are independent setters.
                    /// Nothing here checks that DonationAmt equals DonationAmtCash plus
                    /// DonationAmtOtherMode; cash 300 and other mode 700 do not produce 1000 by
                    /// themselves.
                    /// </summary>
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    /// <summary>
                    /// Drops IFSCCode when it is null or "". TransactionRefNum above is always
                    /// written, so a donee without transfer details still carries
                    /// "TransactionRefNum": null but no IFSCCode key.
                    /// </summary>
                    public bool ShouldSerializeIFSCCode()
                    {
                        if (string.IsNullOrEmpty(IFSCCode))
                            return false;
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// The donation list is dropped when null. The four totals are always written and are
            /// not computed from the list here.
            /// </summary>
            public class Schedule80GGAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

                public class DonationDtlsSciRsrchRuralDevJson
                {
                    /// <summary>
                    /// The clause, donee name, address and PAN have no omission rule and are
                    /// written as null when unset.
                    /// </summary>
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Same test as the other string checks, with the branches swapped. A non-empty
                    /// date is written, and null or "" leaves the key out. A date of " " is not
                    /// empty, so it is written.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (!string.IsNullOrEmpty(DonationAmtCashDate))
                        {
                            return true;
                        }

                        else
                        {
                            return false;
                        }
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Same layout as the 80GGA schedule: the detail list is dropped when null, and the
            /// four totals are always written as assigned.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }

                public class Schedule80GGCDetailsJson
                {
                    /// <summary>
                    /// Always written, as null when unset. The cash date in the 80GGA detail, by
                    /// contrast, is dropped when empty.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    /// <summary>
                    /// Same rule as the donee IFSC code: the key is omitted when the value is null
                    /// or "", and any other string is written unchanged.
                    /// </summary>
                    public bool ShouldSerializeIFSCCode()
                    {
                        if (string.IsNullOrEmpty(IFSCCode))
                            return false;
                        else
                            return true;
                    }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                    /// <summary>
                    /// The party name and PAN have no omission rule, so both keys appear in every
                    /// element.
                    /// </summary>
                    public string PoliticalPartyName { get; set; }
                    public string PoliticalPartyPAN { get; set; }
                }
            }

            /// <summary>
            /// A single flat record with nine string members. NatureOfDisability uses
            /// NullValueHandling.Ignore and the other eight use ShouldSerialize methods, so
            /// NatureOfDisability is the only string written when it holds "".
            /// </summary>
            public class Schedule80DDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability()
                {
                    if (string.IsNullOrEmpty(TypeOfDisability))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Always written, 0 included. For example, a record whose strings are all null
                /// serializes to just {"DeductionAmount": n}.
                /// </summary>
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// DependentPan and DependentAadhaar are checked separately, so the output may
                /// contain either, both or neither of them.
                /// </summary>
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan))
                        return false;
                    else
                        return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar))
                        return false;
                    else
                        return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else
                        return true;
                }
                public string FormAckNum11A { get; set; }
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (string.IsNullOrEmpty(FormAckNum11A))
                        return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Same layout as Schedule80DDJSon without the dependent fields. Here TypeOfDisability
            /// uses NullValueHandling.Ignore instead of a ShouldSerialize method, so an empty
            /// TypeOfDisability is written as "" in this class but omitted in the 80DD class.
            /// </summary>
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                /// <summary>
                /// The form date, the two acknowledgement numbers and the UDID below are each
                /// omitted when null or empty, independently of one another.
                /// </summary>
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else
                        return true;
                }
                public string FormAckNum11A { get; set; }
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (string.IsNullOrEmpty(FormAckNum11A))
                        return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// The list is omitted when null. TotalInterest80E is always written and is not summed
            /// from the Interest80E values in the list.
            /// </summary>
            public class Schedule80EJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }
                public long TotalInterest80E { get; set; }

                public class Schedule80EDtlsJson
                {
                    /// <summary>
                    /// The lender, bank name and account number have no omission rule and are
                    /// written as null when unset.
                    /// </summary>
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Only the loan date is dropped when null or empty. The three amounts below
                    /// are written even when they are 0.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80E { get; set; }
                }
            }
        }
    }
}
