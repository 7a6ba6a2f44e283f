/*
 * Holds the data model for parts of an ITR7 return, which Newtonsoft.Json reads from and writes to
 * JSON. It covers the balance-sheet own-fund and borrowing blocks, schedules LA, ET, VC, AI, ER,
 * EC, IE-I to IE-IV, HP, and the short-term part of CG. The classes only hold data: nothing here
 * computes, checks or reconciles a total, so each total field holds whatever the caller assigned.
 * Output shape is set in three ways: JSON keys are the property names exactly as written,
 * NullValueHandling.Ignore drops a null object or list, and ShouldSerialize methods, matched by
 * name, drop empty strings or zero numbers. A field with none of these depends on the serializer
 * settings alone.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region ITR7  AY 2022-23 Main Json

    public partial class ITR7_22MainJson
    {
        public partial class ITR7Json
        {
            #region Balance Sheet
            public partial class PARTA_BSJson
            {
                #region  A. SOURCES OF FUND
                public partial class SourcesOfFundJson
                {
                    #region 1 Own Fund

                    public partial class OwnFundJson
                    {
                        /// <summary>
                        /// Int64 with no ShouldSerialize method, so this class never drops a zero;
                        /// a value missing from incoming JSON simply stays 0.
                        /// </summary>
                        public Int64 BalDeemedInc { get; set; }

                        /// <summary>
                        /// Dropped from output only when the list is null; an empty list is not
                        /// null, so it is still written as an empty array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherReserveAmountJson> OtherReserve { get; set; }
                        /// <summary>
                        /// Nothing here sums OtherReserve, so entries of 500 and 250 leave this at
                        /// 0 until the caller assigns 750 itself.
                        /// </summary>
                        public Int64 TotalOtherReserve { get; set; }
                        /// <summary>
                        /// Stored as assigned, like TotalOtherReserve; no member of OwnFundJson
                        /// derives it from the other fields.
                        /// </summary>
                        public Int64 TotalFund { get; set; }

                        /// <summary>
                        /// One reserve line of a free-text nature and an amount; neither member can
                        /// be dropped, so an empty Nature is written as it stands.
                        /// </summary>
                        public class OtherReserveAmountJson
                        {
                            public string Nature { get; set; }
                            public Int64 Amount { get; set; }
                        }
                    }
                    #endregion

                    #region 2 LongTermBorrowings
                    /// <summary>
                    /// Plain data block. With 1000 secured and 400 unsecured, TotalLoanFund still
                    /// reads 0 until 1400 is assigned, because nothing adds the two.
                    /// </summary>
                    public class LongTermBorrowingsJson
                    {
                        public Int64 SecuredLoan { get; set; }
                        public Int64 UnSecuredLoan { get; set; }
                        public Int64 TotalLoanFund { get; set; }
                    }
                    #endregion
                }
                #endregion
            }
            #endregion

            #region Schedule LA
            /// <summary>
            /// Most string members here have a ShouldSerialize partner that drops null or "".
            /// Newtonsoft finds each partner by the exact name ShouldSerialize plus the property
            /// name, so renaming a property alone silently brings its empty values back into the
            /// output.
            /// </summary>
            public class ScheduleLAJson
            {
                public string RegisterUS29A { get; set; }
                /// <summary>
                /// Returns true only for a non-empty string, so null and "" are both left out. A
                /// value of only spaces is not empty and is written.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(RegisterUS29A))
                        return false;

                    return true;
                }
                /// <summary>
                /// Same rule as RegisterUS29A: written only when it holds at least one character.
                /// </summary>
                public string RegisterNum { get; set; }
                public bool ShouldSerializeRegisterNum()
                {
                    if (string.IsNullOrEmpty(RegisterNum))
                        return false;

                    return true;
                }
                /// <summary>
                /// Kept as a string, so no date parsing or format check takes place here. Its
                /// partner drops only null or "".
                /// </summary>
                public string DateRegisterUS29A { get; set; }
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(DateRegisterUS29A))
                        return false;

                    return true;
                }
                /// <summary>
                /// Has no ShouldSerialize partner, unlike its neighbours, so an empty string is
                /// written as "". A null is left to the serializer settings.
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
                /// <summary>
                /// Omitted from output when null or empty, through ShouldSerializeAccountsAudited.
                /// </summary>
                public string AccountsAudited { get; set; }
                public bool ShouldSerializeAccountsAudited()
                {
                    if (string.IsNullOrEmpty(AccountsAudited))
                        return false;

                    return true;
                }

                /// <summary>
                /// None of the eight strings has a ShouldSerialize partner. Once this object is
                /// present, every field appears in the output, empty ones included.
                /// </summary>
                public class AuditDetailsSchLAJson
                {
                    public string DateOfAudit { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    public string AudFrmRegNo { get; set; }
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar { get; set; }
                    public string AuditDate { get; set; }
                }

                /// <summary>
                /// Only a null reference is dropped. An instance whose strings are all empty is
                /// still written in full.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }


                /// <summary>
                /// Written only when non-empty, through ShouldSerializeReportUs29.
                /// </summary>
                public string ReportUs29 { get; set; }
                public bool ShouldSerializeReportUs29()
                {
                    if (string.IsNullOrEmpty(ReportUs29))
                        return false;

                    return true;
                }
                /// <summary>
                /// A string, dropped when null or "", with no check of its content.
                /// </summary>
                public string SubmissionDate { get; set; }
                public bool ShouldSerializeSubmissionDate()
                {
                    if (string.IsNullOrEmpty(SubmissionDate))
                        return false;

                    return true;
                }

                /// <summary>
                /// No ShouldSerialize partner, so it is written even when empty. This differs from
                /// VoluntaryContributionElecBond just below.
                /// </summary>
                public string VoluntaryContribution { get; set; }
                public string VoluntaryContributionElecBond { get; set; }
                public bool ShouldSerializeVoluntaryContributionElecBond()
                {
                    if (string.IsNullOrEmpty(VoluntaryContributionElecBond))
                        return false;

                    return true;
                }
                /// <summary>
                /// Dropped when null or empty, like the other optional strings of this schedule.
                /// </summary>
                public string DonExceElectoralBond { get; set; }
                public bool ShouldSerializeDonExceElectoralBond()
                {
                    if (string.IsNullOrEmpty(DonExceElectoralBond))
                        return false;

                    return true;
                }
                /// <summary>
                /// This and the four aggregate fields are Int64 with no zero check, so they are
                /// written even at 0. Nothing checks that the aggregates add up to this total.
                /// </summary>
                public Int64 TotVCReceived { get; set; }
                public Int64 AggregateVCUpto20000 { get; set; }
                public Int64 AggregateVC2000Cash { get; set; }
                public Int64 AggregateVC2000OtherThanCash { get; set; }
                public Int64 AggregateVCMoreThan20000 { get; set; }
            }
            #endregion

            #region Schedule ET

            /// <summary>
            /// Only AuditReportDate can be dropped when empty. The other strings, including
            /// ReportAsPerRule17CA, are written as they stand.
            /// </summary>
            public class ScheduleETJson
            {
                public string BooksOfAccMaintained { get; set; }

                public string VoluntaryContribution { get; set; }

                public string RecordsMaintainedWithPAN { get; set; }

                public string AccountsAudited { get; set; }

                public string AuditReportDate { get; set; }
                /// <summary>
                /// Returns false for null or "", so the key is left out instead of being written
                /// empty.
                /// </summary>
                public bool ShouldSerializeAuditReportDate()
                {
                    if (string.IsNullOrEmpty(AuditReportDate))
                        return false;

                    return true;
                }

                public string ReportAsPerRule17CA { get; set; }

                /// <summary>
                /// Every figure is a plain Int64. With OpeningBalance 100 and
                /// VoluntaryContributionDuringYr 50, TotalAfterVoluntaryContribution stays 0 until
                /// the caller sets 150. Total and ClosingBalance are likewise never derived here.
                /// </summary>
                public class VoluntaryContributionDtlsJson
                {
                    public Int64 OpeningBalance { get; set; }
                    public Int64 VoluntaryContributionDuringYr { get; set; }
                    public Int64 TotalAfterVoluntaryContribution { get; set; }
                    public Int64 AmtDistToPoliticalParties { get; set; }
                    public Int64 AmtSpentOnManagingAffairs { get; set; }
                    public Int64 Total { get; set; }
                    public Int64 TotAmtExeUndSec13B { get; set; }
                    public Int64 ClosingBalance { get; set; }
                }

                /// <summary>
                /// Carries no ignore attribute, so whether a null value shows up in the output
                /// depends only on the serializer settings.
                /// </summary>
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }
            }

            #endregion

            #region Schedule VC

            /// <summary>
            /// Groups three nested blocks. Their JSON keys are Local, Foreign and
            /// AnonymousDonations, taken from the property names rather than from the class names.
            /// </summary>
            public class ScheduleVCJson
            {
                /// <summary>
                /// All Int64 and none can be dropped, so each of the nine amounts is written even
                /// when 0.
                /// </summary>
                public class LocalJson
                {
                    public Int64 CorpusFundDonation { get; set; }
                    public Int64 CorpusFundDonationUS80G2b { get; set; }
                    public Int64 CorpusFundDonationOther80G2b { get; set; }
                    public Int64 GrantsReceivedFormGovt { get; set; }
                    public Int64 GrantsReceivedFromCompanie { get; set; }
                    public Int64 OtherSpecificGrants { get; set; }
                    public Int64 OtherDonation { get; set; }
                    public Int64 TotalOtherThanCorpusFund { get; set; }
                    public Int64 VoluntaryContribution { get; set; }

                }
                /// <summary>
                /// No ignore attribute; a null Local is handled by the serializer settings.
                /// </summary>
                public LocalJson Local { get; set; }

                /// <summary>
                /// Only PurposeOfContribution can be left out. The Int64 amounts are always present
                /// in this class's output.
                /// </summary>
                public class ForeignJson
                {
                    public Int64 CorpusFundDonation { get; set; }
                    public Int64 CorpusFundDonationUS80G2b { get; set; }
                    public Int64 CorpusFundDonationOther80G2b { get; set; }
                    public Int64 OtherThanCorpusFund { get; set; }
                    public Int64 ForeignContribution { get; set; }
                    public string PurposeOfContribution { get; set; }
                    /// <summary>
                    /// Drops the purpose text when null or empty; the amounts beside it are
                    /// unaffected.
                    /// </summary>
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        if (string.IsNullOrEmpty(PurposeOfContribution))
                            return false;

                        return true;
                    }
                }
                public ForeignJson Foreign { get; set; }
                /// <summary>
                /// Not computed from Local.VoluntaryContribution or Foreign.ForeignContribution.
                /// With 300 local and 200 foreign, it stays 0 until 500 is assigned.
                /// </summary>
                public Int64 TotalContribution { get; set; }

                /// <summary>
                /// Three Int64 figures, none derived from another, all written even at 0.
                /// </summary>
                public class AnonymousDonationsJson
                {
                    public Int64 AggregateAnonymousDonations { get; set; }
                    public Int64 TotalDonationsReceived { get; set; }
                    public Int64 AnonymousDonations115BBC { get; set; }
                }

                public AnonymousDonationsJson AnonymousDonations { get; set; }
            }
            #endregion

            #region Schedule AI

            /// <summary>
            /// Income figures held as whole-number Int64 values. Each is written as assigned, with
            /// no rounding or summing here.
            /// </summary>
            public class ScheduleAIJson
            {
                public Int64 RecptMainObj { get; set; }
                public Int64 RecptsIncidentalObj { get; set; }
                public Int64 Rent { get; set; }
                public Int64 Commission { get; set; }
                public Int64 DividendIncome { get; set; }
                public Int64 InterestIncome { get; set; }
                public Int64 AgricultureIncome { get; set; }
                public Int64 NetConsdrnTrnsfrCapAsst { get; set; }

                /// <summary>
                /// Wraps a list of free-text income lines. Its nested OthersIncDtlsJson is a
                /// separate type from the identically shaped classes in ScheduleERJson and
                /// ScheduleECJson, so items cannot be moved between schedules without copying the
                /// two fields.
                /// </summary>
                public class OthersIncJson
                {
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public Int64 OthAmount { get; set; }
                    }

                    /// <summary>
                    /// Has no ignore attribute of its own. An OthersInc object whose list is null
                    /// is still written, and the inner null follows the serializer settings.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }

                /// <summary>
                /// The whole OthersInc block is dropped only when the reference is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public Int64 PassThroughIncome { get; set; }
                /// <summary>
                /// Stored as assigned. OthersIncDtls amounts of 40 and 60 do not make this 100
                /// unless the caller sets it.
                /// </summary>
                public Int64 TotalofOtherIncomes { get; set; }
                /// <summary>
                /// Not summed from the fields above; the caller keeps it in line with them.
                /// </summary>
                public Int64 TotalofAggregateIncomes { get; set; }
            }
            #endregion

            #region Schedule ER

            /// <summary>
            /// Revenue expense figures. One OthersIncDtlsJson type here is shared by the
            /// OtherExpenses and OthersInc wrappers, so a detail item can move from one list to the
            /// other unchanged.
            /// </summary>
            public class ScheduleERJson
            {
                public Int64 Rent { get; set; }
                public Int64 Repair { get; set; }
                public Int64 Compensation { get; set; }
                public Int64 Insurance { get; set; }
                public Int64 WorkStafWelfareExp { get; set; }
                public Int64 EntertainHospit { get; set; }
                public Int64 Advertisement { get; set; }
                public Int64 PrfnlCsulncyFee { get; set; }
                public Int64 CovncTrvlExp { get; set; }
                public Int64 RemunerationToTrustee { get; set; }
                public Int64 RatesTaxPaidPayGovt { get; set; }
                public Int64 Interest { get; set; }
                public Int64 AuditFee { get; set; }

                /// <summary>
                /// The item type used by both OtherExpensesJson and OthersIncJson in this schedule.
                /// Neither field can be dropped, so an empty OthNatOfInc is written.
                /// </summary>
                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }
                    public Int64 OthAmount { get; set; }
                }

                /// <summary>
                /// Wrapper whose only member is the list. It gives the JSON an extra object level
                /// around the array.
                /// </summary>
                public class OtherExpensesJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }

                /// <summary>
                /// The wrapper is left out when null, but a present wrapper with an empty list is
                /// still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherExpensesJson OtherExpenses { get; set; }
                /// <summary>
                /// Stored as assigned; nothing totals OtherExpenses into it.
                /// </summary>
                public Int64 TotothRevExp { get; set; }
                /// <summary>
                /// A plain Int64; nothing here adds the expense fields above into it.
                /// </summary>
                public Int64 TotalA { get; set; }

                /// <summary>
                /// Holds the amounts by object, with TotalB kept inside this block rather than on
                /// ScheduleERJson. TotalB is not derived from its siblings.
                /// </summary>
                public class ExpOnObjOfTrustInstnJson
                {
                    public Int64 OtherThanCorpus { get; set; }
                    public Int64 Religious { get; set; }
                    public Int64 ReliefOfPoor { get; set; }
                    public Int64 Educational { get; set; }
                    public Int64 Yoga { get; set; }
                    public Int64 MedicalRelief { get; set; }
                    public Int64 PreservationOfEnvrmnt { get; set; }
                    public Int64 PreservationOfMonumentsEtc { get; set; }
                    public Int64 GeneralPublicUtility { get; set; }
                    public Int64 TotalB { get; set; }
                }

                /// <summary>
                /// Dropped from output only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExpOnObjOfTrustInstnJson ExpOnObjOfTrustInstn { get; set; }

                public Int64 DonFormingPartCorpusFund { get; set; }
                public Int64 AnyOthrDisallowableExpenditure { get; set; }
                /// <summary>
                /// Like every total in this schedule, set by the caller and never recomputed here.
                /// </summary>
                public Int64 TotRevExp { get; set; }
                public Int64 IncDerFrmPrprty { get; set; }
                public Int64 IncDeemdPrcdngYr { get; set; }
                public Int64 EarlierYrIncUpto15Per { get; set; }
                public Int64 BorrowedFund { get; set; }

                /// <summary>
                /// Second wrapper over the same shared OthersIncDtlsJson item type, serialized
                /// under the key OthersInc.
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }

                /// <summary>
                /// Left out when null; its list follows the same null rules as OtherExpenses.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// Stored as assigned, with no link to the OthersInc list.
                /// </summary>
                public Int64 ExpTotal { get; set; }
                public Int64 TotAmtAppDrngYrRevAcc { get; set; }
                public Int64 ExpNotAllowedApplication { get; set; }
                public Int64 DonationTowardsOtherThanCorpus { get; set; }
                public Int64 DonationNotSameObject { get; set; }
                public Int64 DonationOtherThanTrust { get; set; }
                public Int64 ApplicationOutSideIndia { get; set; }
                public Int64 AppliedBeyondObject { get; set; }
                public Int64 IncAccumulatedEarlierYr { get; set; }
                public Int64 Corpus { get; set; }
                public Int64 AmountNotPaidPY { get; set; }
                public Int64 AmountPaidPY { get; set; }
                /// <summary>
                /// The last figure of the schedule, written as whatever the caller assigned, even
                /// when 0.
                /// </summary>
                public Int64 TotAmountAllowedApplication { get; set; }
            }

            #endregion

            #region Schedule EC
            /// <summary>
            /// Capital expense figures. The two wrappers here each declare their own nested
            /// OthersIncDtlsJson, so OtherCapitalExpJson.OthersIncDtlsJson and
            /// OthersIncJson.OthersIncDtlsJson are different types. Moving an item between them
            /// needs a new instance with both fields copied.
            /// </summary>
            public class ScheduleECJson
            {
                public Int64 AddCapWork { get; set; }
                public Int64 AcqtFixAsst { get; set; }
                public Int64 Exetnus111A { get; set; }

                /// <summary>
                /// Wrapper around the capital expense detail list; it adds one object level above
                /// the array in the JSON.
                /// </summary>
                public class OtherCapitalExpJson
                {
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public Int64 OthAmount { get; set; }
                    }

                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }

                /// <summary>
                /// The wrapper is omitted only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherCapitalExpJson OtherCapitalExp { get; set; }
                /// <summary>
                /// Not summed from OtherCapitalExp; with items of 10 and 20 it stays 0 until 30 is
                /// assigned.
                /// </summary>
                public Int64 TotofOthCapExp { get; set; }
                /// <summary>
                /// Stored as assigned, not derived from AddCapWork, AcqtFixAsst or TotofOthCapExp.
                /// </summary>
                public Int64 TotofCapExp { get; set; }
                public Int64 IncDerFrmPrprty { get; set; }
                public Int64 IncAccumulatedEarlierYr { get; set; }
                public Int64 IncDeemdPrcdngYr { get; set; }
                public Int64 EarlierYrIncUpto15Per { get; set; }
                public Int64 Corpus { get; set; }
                public Int64 BorrowedFund { get; set; }

                /// <summary>
                /// Separate wrapper whose item type is distinct from the one in
                /// OtherCapitalExpJson, even though both have the same two members.
                /// </summary>
                public class OthersIncJson
                {
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public Int64 OthAmount { get; set; }
                    }

                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }

                /// <summary>
                /// Dropped when null, independently of OtherCapitalExp.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// Stored as assigned, not summed from the OthersInc list.
                /// </summary>
                public Int64 TotOthInc { get; set; }
                public Int64 TotAmtAppDrngYrCapAcc { get; set; }
                public Int64 AmountNotPaidPY { get; set; }
                public Int64 AmountPaidPY { get; set; }
                /// <summary>
                /// Written as assigned, even when 0.
                /// </summary>
                public Int64 TotAmountAllowedApplication { get; set; }
            }

            #endregion

            #region Schedule IEI

            /// <summary>
            /// Three Int64 figures with no zero check, so all three are always in the output of
            /// this class.
            /// </summary>
            public class ScheduleIE_IJson
            {
                public Int64 TotRcptVoluntaryContr { get; set; }
                public Int64 AppIncTwrdsObjInstn { get; set; }
                public Int64 AccmltnOfInc { get; set; }
            }

            #endregion

            #region Schedule IE_II
            /// <summary>
            /// The string flags are always written. Each IncomeFrom amount is dropped when it
            /// equals 0, so a flag can appear with no amount beside it; nothing here ties the two
            /// together.
            /// </summary>
            public class ScheduleIE_IIJson
            {
                public Int64 TotRcptVoluntaryContr { get; set; }
                public Int64 AppIncTwrdsObjInstn { get; set; }
                public Int64 AccmltnOfInc { get; set; }
                /// <summary>
                /// No ShouldSerialize partner, so it is written even when empty.
                /// </summary>
                public string AnyIncomeTaxable { get; set; }
                public string HPIncome { get; set; }
                public Int64 IncomeFromHP { get; set; }
                /// <summary>
                /// Returns true for any non-zero value. An amount of -500 is written and 0 is
                /// dropped.
                /// </summary>
                public bool ShouldSerializeIncomeFromHP()
                {
                    if (IncomeFromHP != 0)
                        return true;

                    return false;
                }
                public string BPIncome { get; set; }
                public Int64 IncomeFromBP { get; set; }
                /// <summary>
                /// Same zero rule as IncomeFromHP, applied to the business amount.
                /// </summary>
                public bool ShouldSerializeIncomeFromBP()
                {
                    if (IncomeFromBP != 0)
                        return true;

                    return false;
                }
                public string CGIncome { get; set; }
                public Int64 IncomeFromCG { get; set; }
                /// <summary>
                /// A zero capital gains amount is left out; a negative one is kept.
                /// </summary>
                public bool ShouldSerializeIncomeFromCG()
                {
                    if (IncomeFromCG != 0)
                        return true;

                    return false;
                }
                public string OSIncome { get; set; }
                public Int64 IncomeFromOS { get; set; }
                /// <summary>
                /// Dropped only at exactly 0, like the other three amounts.
                /// </summary>
                public bool ShouldSerializeIncomeFromOS()
                {
                    if (IncomeFromOS != 0)
                        return true;

                    return false;
                }
            }

            #endregion

            #region Schedule IE-III
            /// <summary>
            /// A list of institution entries. Each entry carries its own address and money figures.
            /// </summary>
            public class ScheduleIE_IIIJson
            {
                /// <summary>
                /// Only the two middle address lines can be dropped. The other strings are written
                /// even when empty.
                /// </summary>
                public class ScheduleIEIIIDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Drops the building name when null or "".
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;

                        return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    /// <summary>
                    /// Drops the road line when null or "".
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;

                        return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// An Int64 with no zero check, so a PinCode of 0 is written as 0.
                    /// </summary>
                    public Int64 PinCode { get; set; }
                    /// <summary>
                    /// Amount figures that are stored as given. BalanceAccumulated is not computed
                    /// from the receipts and the amount applied.
                    /// </summary>
                    public Int64 TotRcptVoluntaryContr { get; set; }
                    public Int64 GovtGrants { get; set; }
                    public Int64 AmountAppliedObj { get; set; }
                    public Int64 BalanceAccumulated { get; set; }
                }
                /// <summary>
                /// No ignore attribute; a null list follows the serializer settings.
                /// </summary>
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }
            }

            #endregion

            #region Schedule IE_IV
            /// <summary>
            /// The same shape as ScheduleIE_IIIJson, except that PinCode is an int and
            /// GrossAnnualReceipts replaces the two receipt fields.
            /// </summary>
            public class ScheduleIE_IVJson
            {
                public class ScheduleIEIVDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Same empty-string rule as in ScheduleIE_IIIJson.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;

                        return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;

                        return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// Declared as int here; assigning an Int64 PinCode from ScheduleIE_IIIJson
                    /// needs an explicit cast.
                    /// </summary>
                    public int PinCode { get; set; }
                    public Int64 GrossAnnualReceipts { get; set; }
                    public Int64 AmountAppliedObj { get; set; }
                    public Int64 BalanceAccumulated { get; set; }
                }
                /// <summary>
                /// Like ScheduleIEIIIDtls, a null list is left to the serializer settings.
                /// </summary>
                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }
            }

            #endregion

            #region Schedule HP

            /// <summary>
            /// One entry per property in PropertyDetails, plus two schedule-level figures that are
            /// stored, not summed.
            /// </summary>
            public class ScheduleHPJson
            {
                /// <summary>
                /// One property with its address, ownership, tenants and rent block. HPSNo is not
                /// checked for uniqueness or order.
                /// </summary>
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// PinCode is dropped at 0 and ZipCode when empty, so an address can carry
                    /// either one, both or neither.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Returns false only at 0, so a PinCode of 0 is never written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;

                            return false;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Drops a null or empty ZipCode; whitespace counts as content and is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;

                            return true;
                        }
                    }

                    public int HPSNo { get; set; }
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// A double, omitted only when it is exactly 0. A share of 0.0001 is still
                    /// written.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp != 0)
                            return true;

                        return false;
                    }

                    /// <summary>
                    /// One co-owner. The PAN, the Aadhaar and the share are each optional in the
                    /// output.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Dropped when null or empty, without any format check.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;

                            return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Same rule as PAN_CoOwner, applied to the Aadhaar number.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;

                            return true;
                        }
                        /// <summary>
                        /// Omitted when exactly 0, like AssessePercentShareProp.
                        /// </summary>
                        public double PercentShareProperty { get; set; }
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty != 0)
                                return true;

                            return false;
                        }
                    }


                    /// <summary>
                    /// A null list is left out, while an empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// The JSON key keeps this lower-case spelling, because the property name is
                    /// used as written.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    /// <summary>
                    /// One tenant. Each of the three identifiers is dropped when empty, so a tenant
                    /// may appear with only a serial number and a name.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;

                            return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;

                            return true;
                        }
                        /// <summary>
                        /// Dropped when null or empty, separately from the PAN and Aadhaar fields.
                        /// </summary>
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;

                            return true;
                        }
                    }

                    /// <summary>
                    /// Same null-versus-empty rule as CoOwners.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    /// <summary>
                    /// Every figure is stored, not derived. AnnualLetableValue 100000 with
                    /// LocalTaxes 10000 leaves BalanceALV, ThirtyPercentOfBalance and IncomeOfHP at
                    /// 0 until the caller sets them.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public Int64 AnnualLetableValue { get; set; }
                        public Int64 RentNotRealized { get; set; }
                        public Int64 LocalTaxes { get; set; }
                        public Int64 TotalUnrealizedAndTax { get; set; }
                        public Int64 BalanceALV { get; set; }
                        public Int64 ThirtyPercentOfBalance { get; set; }
                        public Int64 IntOnBorwCap { get; set; }
                        public Int64 TotalDeduct { get; set; }
                        public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// The only optional figure in the rent block, dropped at exactly 0.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;

                            return false;
                        }
                        public Int64 IncomeOfHP { get; set; }
                    }

                    /// <summary>
                    /// No ignore attribute; a null rent block follows the serializer settings.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }
                }
                public List<PropertyDetailsJson> PropertyDetails { get; set; }

                /// <summary>
                /// The JSON key is PassThroghIncome exactly as spelled. Renaming the property
                /// changes the output key.
                /// </summary>
                public Int64 PassThroghIncome { get; set; }
                /// <summary>
                /// Set by the caller, not summed from the PropertyDetails entries.
                /// </summary>
                public Int64 TotalIncomeChargeableUnHP { get; set; }
            }

            #endregion

            #region Schedule CG
            public partial class ScheduleCGJson
            {
                /// <summary>
                /// Neither gain block has an ignore attribute, so a null value here depends on the
                /// serializer settings.
                /// </summary>
                public ShortTermCapGainJson ShortTermCapGain { get; set; }
                public LongTermCapGainJson LongTermCapGain { get; set; }
                public Int64 IncChargeableHeadCapGain { get; set; }

                /// <summary>
                /// Left out of the output only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public CurrYrLossesJson CurrYrLosses { get; set; }

                public partial class ShortTermCapGainJson
                {
                    public partial class SaleOnOtherAssetsJson
                    {
                        /// <summary>
                        /// Plain figures; FullConsideration is not computed from the four fields
                        /// before it.
                        /// </summary>
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                    }

                    /// <summary>
                    /// Omitted when null; the other sale blocks here have no such attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    /// <summary>
                    /// A list with no ignore attribute, so an empty list and a null list can
                    /// produce different output.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// The key is NRISecur115AD, from the property name, even though the type has a
                    /// different name.
                    /// </summary>
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                    /// <summary>
                    /// Written whatever its value. UnutilizedCg below is dropped when null, and
                    /// nothing ties it to this flag.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                    /// <summary>
                    /// The deemed and pass-through figures are plain Int64 values, written even at
                    /// 0 and never derived from one another.
                    /// </summary>
                    public Int64 AmtDeemedStcg { get; set; }
                    public Int64 TotalAmtDeemedStcg { get; set; }
                    public Int64 PassThrIncNatureSTCG { get; set; }
                    public Int64 PassThrIncNatureSTCG15Per { get; set; }
                    public Int64 PassThrIncNatureSTCG30Per { get; set; }
                    public Int64 PassThrIncNatureSTCGAppRate { get; set; }

                    /// <summary>
                    /// Dropped when null, like UnutilizedCg.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public Int64 TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public Int64 TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// Stored as assigned; nothing sums the sale blocks or the deemed and
                    /// pass-through amounts into it.
                    /// </summary>
                    public Int64 TotalSTCG { get; set; }
                }
            }
            #endregion
        }
    }
    #endregion
}
