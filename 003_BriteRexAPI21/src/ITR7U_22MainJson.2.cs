/*
 * Defines nested classes that Json.NET writes to and reads from the nested sections of the ITR7
 * JSON document: general Part A details, the updated-return block, Schedules I, D and J, and
 * pieces of the balance sheet. Output is shaped almost entirely by two Json.NET hooks. The
 * serializer calls each public bool ShouldSerializeX method before writing property X and skips X
 * when it returns false. It also drops a nested object or list marked NullValueHandling.Ignore
 * when that value is null. As a result, strings with such a method vanish when null or empty, and
 * numbers with one vanish when exactly zero. Properties with neither hook are written as they
 * stand under the serializer's default settings, null or zero included. None of the methods here
 * computes or checks a value, so callers set every row and total before serialising.
 */
namespace BriteRex.API21
{
    using System.Collections.Generic;
    using Newtonsoft.Json.Schema;
    using Newtonsoft.Json;

    public partial class ITR7U_22MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartA_GEN2Json
            {
                

                public partial class OtherDetailsFor7Json
                {
                    public partial class OtherDetailsFCJson
                    {
                        /// <summary>
                        /// Dates are plain strings, so no format is checked here; whatever text is
                        /// assigned goes into the JSON unchanged.
                        /// </summary>
                        public string DateOfRegistration { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name and asks it before writing
                        /// DateOfRegistration. Both null and an empty string return false, so the
                        /// key is left out. A string of only spaces is not empty, so it is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeDateOfRegistration()
                        {
                            if (string.IsNullOrEmpty(this.DateOfRegistration)) return false; else return true;
                        }
                        /// <summary>
                        /// A long holds whole numbers only, so a fractional amount cannot be
                        /// carried by this field.
                        /// </summary>
                        public long AmtReceivedFromOutSideIndia { get; set; }
                        /// <summary>
                        /// Only an exact zero suppresses the key: 0 is omitted, while -500 or 1 are
                        /// written. An amount of zero therefore cannot be sent explicitly.
                        /// </summary>
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia()
                        {
                            if (this.AmtReceivedFromOutSideIndia != 0) return true; else return false;
                        }
                        /// <summary>
                        /// Follows the same rule as DateOfRegistration: the key appears only when
                        /// the text is non-empty.
                        /// </summary>
                        public string PurposeOfReceivedAmt { get; set; }
                        public bool ShouldSerializePurposeOfReceivedAmt()
                        {
                            if (string.IsNullOrEmpty(this.PurposeOfReceivedAmt)) return false; else return true;
                        }
                    }
                }

                /// <summary>
                /// Each optional string here is paired with a method that drops it when null or
                /// empty. AuditedSection and AuditFlag have no such method, so under default
                /// settings they are always written, as null when unset.
                /// </summary>
                public class AuditDetailsJson
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    /// <summary>
                    /// DateOfAudit and AuditDate below are separate keys with the same omission
                    /// rule; setting one does not fill the other.
                    /// </summary>
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(this.DateOfAudit)) return false; else return true;
                    }
                    public string AuditorName { get; set; }
                    public bool ShouldSerializeAuditorName()
                    {
                        if (string.IsNullOrEmpty(this.AuditorName)) return false; else return true;
                    }
                    public string AuditorMemNo { get; set; }
                    public bool ShouldSerializeAuditorMemNo()
                    {
                        if (string.IsNullOrEmpty(this.AuditorMemNo)) return false; else return true;
                    }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmName)) return false; else return true;
                    }
                    /// <summary>
                    /// AudFrmPAN and AudFrmAadhaar are checked independently, so both, either one,
                    /// or neither may appear for the same firm.
                    /// </summary>
                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmPAN)) return false; else return true;
                    }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmAadhaar)) return false; else return true;
                    }
                    public string AuditDate { get; set; }
                    public bool ShouldSerializeAuditDate()
                    {
                        if (string.IsNullOrEmpty(this.AuditDate)) return false; else return true;
                    }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate()
                    {
                        if (string.IsNullOrEmpty(this.AuditReportFurnishDate)) return false; else return true;
                    }
                    /// <summary>
                    /// OtherSectionDesc is dropped when empty even if AuditedSection is set;
                    /// nothing here links the two.
                    /// </summary>
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc()
                    {
                        if (string.IsNullOrEmpty(this.OtherSectionDesc)) return false; else return true;
                    }
                }

                /// <summary>
                /// AuditedAct and AuditedSection have no hook and are always written;
                /// AuditedActOther and DateOfAudit appear only when non-empty.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJson
                {
                    public string AuditedAct { get; set; }
                    public string AuditedActOther { get; set; }
                    public bool ShouldSerializeAuditedActOther()
                    {
                        if (string.IsNullOrEmpty(this.AuditedActOther)) return false; else return true;
                    }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit()
                    {
                        if (string.IsNullOrEmpty(this.DateOfAudit)) return false; else return true;
                    }
                }

                /// <summary>
                /// Status and PartnerOrMemberName have no hook and are written even when null. The
                /// address object is dropped entirely when null because of the attribute on its
                /// property.
                /// </summary>
                public class PartnerOrMemberInfoJson
                {
                    public class AddressDetailWithZipCodeJson
                    {
                        /// <summary>
                        /// AddrDetail, CityOrTownOrDistrict, StateCode and CountryCode have no hook
                        /// and are written even when null.
                        /// </summary>
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// An int where 0 stands for unset: ShouldSerializePinCode drops it at 0,
                        /// so a PIN of 0 cannot be sent. PinCode and ZipCode are checked
                        /// independently, so both, one or neither may appear.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (this.PinCode != 0) return true; else return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(this.ZipCode)) return false; else return true;
                        }
                    }

                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// With Ignore, a null address skips the AddressDetailWithZipCode key instead
                    /// of writing it as null. A non-null address with every field unset still
                    /// produces an object, containing the four always-written strings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public double SharePercentage { get; set; }

                    /// <summary>
                    /// The double is compared exactly with zero. 0.0 and -0.0 are both omitted,
                    /// while a tiny share such as 0.0001 is written.
                    /// </summary>
                    public bool ShouldSerializeSharePercentage()
                    {
                        if (this.SharePercentage != 0) return true; else return false;
                    }
                    public string PAN { get; set; }
                    /// <summary>
                    /// PAN and AadhaarCardNo are each dropped when empty, so a member entry can
                    /// carry either identifier, both or neither.
                    /// </summary>
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true;
                    }
                    public string Status { get; set; }
                }

                /// <summary>
                /// Only UniqueIdentNumber, IDCode and EmailAddress can be left out.
                /// ShareHoldingPercentage and MobileNo are always written, as 0 when unset, and the
                /// other strings are written as null when unset.
                /// </summary>
                public class AuthorFounderDtls5percentJson
                {
                    public string Name { get; set; }
                    public string Relation { get; set; }
                    public double ShareHoldingPercentage { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    {
                        if (string.IsNullOrEmpty(this.UniqueIdentNumber)) return false; else return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(this.IDCode)) return false; else return true;
                    }
                    public string Address { get; set; }
                    /// <summary>
                    /// A long keeps no leading zeros, so digits entered with leading zeros lose
                    /// them here, and an unset number is written as 0.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    public bool ShouldSerializeEmailAddress()
                    {
                        if (string.IsNullOrEmpty(this.EmailAddress)) return false; else return true;
                    }
                }

                /// <summary>
                /// Has the same fields and rules as AuthorFounderDtls5percentJson minus the
                /// relation, share and contact fields. BeneficialPercentage has no hook and is
                /// written even at 0.
                /// </summary>
                public class AuthorFounderDtls5percentNonIndJson
                {
                    public string Name { get; set; }
                    public string ResidentOfIndia { get; set; }
                    public string UniqueIdentNumber { get; set; }
                    public bool ShouldSerializeUniqueIdentNumber()
                    {
                        if (string.IsNullOrEmpty(this.UniqueIdentNumber)) return false; else return true;
                    }
                    public string IDCode { get; set; }
                    public bool ShouldSerializeIDCode()
                    {
                        if (string.IsNullOrEmpty(this.IDCode)) return false; else return true;
                    }
                    public string Address { get; set; }
                    public double BeneficialPercentage { get; set; }
                }

                /// <summary>
                /// Name and Address are always written, and each of the three identifiers appears
                /// only when non-empty. ContributionHUFDtlsJson below has the same members, but the
                /// two are separate types, so a change to one does not reach the other.
                /// </summary>
                public class ContributionUs13_3bDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true;
                    }
                }

                /// <summary>
                /// Mirrors ContributionUs13_3bDtlsJson member for member, with the same omission
                /// rules.
                /// </summary>
                public class ContributionHUFDtlsJson
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN)) return false; else return true;
                    }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true;
                    }
                }
            }

            /// <summary>
            /// Holds the identity block and the questions about an updated return. Both nested
            /// objects are left out when null. AssessmentYear starts as "2021" on every new
            /// instance unless a caller overwrites it.
            /// </summary>
            public class PartA_139_8AJson
            {
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// A single-string wrapper, so the JSON list holds objects with one
                    /// ReasonsForUpdatingIncome key each, not bare strings.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }

                    /// <summary>
                    /// This list has no null-handling attribute, so a null list follows the
                    /// serializer's NullValueHandling setting, which by default writes null. An
                    /// empty list is written as [].
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(this.DateofNotice)) return false; else return true;
                    }
                    /// <summary>
                    /// DIN is omitted when null or empty, just like DateofNotice above.
                    /// </summary>
                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(this.DIN)) return false; else return true;
                    }
                }

                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(this.ITRForm)) return false; else return true;
                    }
                    /// <summary>
                    /// AcknowledgementNo and OrigRetFiledDate have no ShouldSerialize method and
                    /// are written even when null, whereas ITRForm disappears when empty.
                    /// </summary>
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }

                public string PAN { get; set; }
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true;
                }
                /// <summary>
                /// PreviouslyFiledForThisAY is always written, whereas
                /// PreviouslyFiledForThisAY_139_8A disappears when empty. The two are independent
                /// fields.
                /// </summary>
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(this.PreviouslyFiledForThisAY_139_8A)) return false; else return true;
                }
                /// <summary>
                /// When Applicable_139_8A is null, its key is left out rather than written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                /// <summary>
                /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod carry no hook
                /// and are written even when null.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public string UpdatedReturnDuringPeriod { get; set; }
                /// <summary>
                /// The initializer runs on construction, so deserialising JSON that lacks
                /// AssessmentYear leaves "2021" in place rather than null.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
            }

            

            /// <summary>
            /// The Tot fields are stored separately from the rows in ScheduleI, and nothing here
            /// sums them. A caller that wants TotAmountAccumlated to match rows of 1000 and 2500
            /// has to set 3500 itself. Every total is written, 0 included.
            /// </summary>
            public class ITRScheduleIJson
            {
                public class ScheduleIJson
                {
                    /// <summary>
                    /// AccumlatedYear is numeric, while Schedule D rows use a string AppliedYear,
                    /// so the two schedules do not share a year type.
                    /// </summary>
                    public long AccumlatedYear { get; set; }
                    public long AmountAccumlated { get; set; }
                    public string AccumulationPurpose { get; set; }
                    public bool ShouldSerializeAccumulationPurpose()
                    {
                        if (string.IsNullOrEmpty(this.AccumulationPurpose)) return false; else return true;
                    }
                    public long AmountAppliedPreviousYear { get; set; }
                    public long BalanceAfterPY { get; set; }
                    public long AmountInvested { get; set; }
                    public long AmountAppliedDuringYear { get; set; }
                    public long AmountAppliedDuringYearOtherPurpose { get; set; }
                    public long AmountCreditedTrust { get; set; }
                    public long AmountInvestedInOtherMode { get; set; }
                    public long AmountNotUtilized { get; set; }
                    public long BalanceAmount { get; set; }
                    public long AmountDeemedUs11 { get; set; }
                }
                /// <summary>
                /// A null list drops the ScheduleI key, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleIJson> ScheduleI { get; set; }
                public long TotAmountAccumlated { get; set; }
                public long TotAmountAppliedPreviousYear { get; set; }
                public long TotBalanceAfterPY { get; set; }
                public long TotAmountInvested { get; set; }
                public long TotAmountInvestedInOtherMode { get; set; }
                public long TotAmountNotUtilized { get; set; }
                public long TotAmountAppliedDuringYear { get; set; }
                public long TotAmountAppliedDuringYearOtherPurpose { get; set; }
                public long TotAmountCreditedTrust { get; set; }
                public long TotBalanceAmount { get; set; }
                public long TotAmountDeemedUs11 { get; set; }
            }

            /// <summary>
            /// Unlike Schedule I, three row amounts and both text reasons are dropped when empty or
            /// zero, while AmountNotAppliedCurrAY and BalanceAmount are always written.
            /// </summary>
            public class ITRScheduleDJson
            {
                public class ScheduleDJson
                {
                    public string AppliedYear { get; set; }
                    public long AmountAppliedPY { get; set; }
                    /// <summary>
                    /// For example, a row with AmountAppliedPY, AmountToBeApplied and
                    /// AmountAppliedCurrAY all 0 and no reasons serialises only AppliedYear,
                    /// AmountNotAppliedCurrAY and BalanceAmount.
                    /// </summary>
                    public bool ShouldSerializeAmountAppliedPY()
                    {
                        if (this.AmountAppliedPY != 0) return true; else return false;
                    }
                    public string DeemedApplicationReason { get; set; }
                    public bool ShouldSerializeDeemedApplicationReason()
                    {
                        if (string.IsNullOrEmpty(this.DeemedApplicationReason)) return false; else return true;
                    }
                    public string ReasonDesc { get; set; }
                    public bool ShouldSerializeReasonDesc()
                    {
                        if (string.IsNullOrEmpty(this.ReasonDesc)) return false; else return true;
                    }
                    public long AmountToBeApplied { get; set; }
                    public bool ShouldSerializeAmountToBeApplied()
                    {
                        if (this.AmountToBeApplied != 0) return true; else return false;
                    }
                    public long AmountAppliedCurrAY { get; set; }
                    public bool ShouldSerializeAmountAppliedCurrAY()
                    {
                        if (this.AmountAppliedCurrAY != 0) return true; else return false;
                    }
                    public long AmountNotAppliedCurrAY { get; set; }
                    public long BalanceAmount { get; set; }
                }
                /// <summary>
                /// A null list drops the ScheduleD key; the five totals below are written
                /// regardless and are not derived from the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleDJson> ScheduleD { get; set; }
                public long TotAmountAppliedPY { get; set; }
                public long TotAmountToBeApplied { get; set; }
                public long TotAmountAppliedCurrAY { get; set; }
                public long TotAmountNotAppliedCurrAY { get; set; }
                public long TotBalanceAmount { get; set; }
            }

            /// <summary>
            /// Groups six sub-schedules, each left out when null. Rows of A1 and A2 have no
            /// omission hooks, so every amount in them is written. Their row lists also lack the
            /// null-handling attribute that the other four lists carry.
            /// </summary>
            public class ITRScheduleJJson
            {
                public class ScheduleJ_A1Json
                {
                    public class ScheduleJ_A1DtlsJson
                    {
                        public string CorpusDonation { get; set; }
                        public long OpeningBlc { get; set; }
                        public long ReceivedCorpus { get; set; }
                        public long AppliedPY { get; set; }
                        public long AmtDepositedBack { get; set; }
                        /// <summary>
                        /// FinacialYr is a string, unlike the long amounts beside it, so it is
                        /// written quoted.
                        /// </summary>
                        public string FinacialYr { get; set; }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5_Other { get; set; }
                        public long Investment_11_5 { get; set; }
                    }

                    /// <summary>
                    /// Without an attribute, a null list here follows the serializer's default and
                    /// is written as null, not dropped.
                    /// </summary>
                    public List<ScheduleJ_A1DtlsJson> ScheduleJ_A1Dtls { get; set; }
                    public long TotOpeningBlc { get; set; }
                    public long TotReceivedCorpus { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotAmtDepositedBack { get; set; }
                    public long TotClosingBlc { get; set; }
                    public long TotInvestment_11_5 { get; set; }
                    /// <summary>
                    /// Each Tot field is set by callers. For example, rows with ClosingBlc 400 and
                    /// 600 need TotClosingBlc set to 1000 by hand.
                    /// </summary>
                    public long TotInvestment_11_5_Other { get; set; }
                }

                public class ScheduleJ_A2Json
                {
                    public class ScheduleJ_A2DtlsJson
                    {
                        public long OpeningBlc { get; set; }
                        public long LoanBorrow { get; set; }
                        public long AppliedPY { get; set; }
                        public long Repayment { get; set; }
                        public string FinacialYr { get; set; }
                        public long ClosingBlc { get; set; }
                        public long Investment_11_5 { get; set; }
                        public long Investment_11_5_Other { get; set; }
                    }

                    /// <summary>
                    /// As in A1, a null list here is written as null under default settings rather
                    /// than dropped.
                    /// </summary>
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }
                    public long TotOpeningBlc { get; set; }
                    public long TotLoanBorrow { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotRepayment { get; set; }
                    public long TotClosingBlc { get; set; }
                    public long TotInvestment_11_5 { get; set; }
                    public long TotInvestment_11_5_Other { get; set; }
                }

                public class ScheduleJUs11_5Json
                {
                    public class ScheduleJUs11_5DtlsJson
                    {
                        public string InvestementOutOff { get; set; }
                        public string ModeOfInvestment { get; set; }
                        public string DateOfInvestment { get; set; }
                        /// <summary>
                        /// DateOfInvestment is the only field in this row that can be omitted;
                        /// AmtOfInvestment is written even at 0.
                        /// </summary>
                        public bool ShouldSerializeDateOfInvestment()
                        {
                            if (string.IsNullOrEmpty(this.DateOfInvestment)) return false; else return true;
                        }
                        public long AmtOfInvestment { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJson> ScheduleJUs11_5Dtls { get; set; }
                    /// <summary>
                    /// TotalInvestmentAmt is stored, not derived, and is written even when the row
                    /// list is null and therefore absent.
                    /// </summary>
                    public long TotalInvestmentAmt { get; set; }
                }

                public class ScheduleJUs13_3Json
                {
                    public class ScheduleJUs13_3DtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                        public long IncFromInvestment { get; set; }
                        /// <summary>
                        /// PercentOfCapitalConcern is a string, not a number, so it is written
                        /// quoted and no range is checked.
                        /// </summary>
                        public string PercentOfCapitalConcern { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJson> ScheduleJUs13_3Dtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public long TotalIncFromInvestment { get; set; }
                }

                /// <summary>
                /// Has the same row fields as ScheduleJUs13_3 minus the income and percentage
                /// fields, but is a separate type with its own totals.
                /// </summary>
                public class ScheduleJOtherInvstmtsJson
                {
                    public class ScheduleJOtherInvstmtsDtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJson> ScheduleJOtherInvstmtsDtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                }

                /// <summary>
                /// Rows here have no omission hooks, so all four amounts and NameAndAddress are
                /// always written.
                /// </summary>
                public class ScheduleJVoluntaryContributionJson
                {
                    public class ScheduleJVoluntaryContributionDtlsJson
                    {
                        public string NameAndAddress { get; set; }
                        public long ValueOfContribution { get; set; }
                        public long ValueOfContributionObj { get; set; }
                        public long AmtInvestedUs11 { get; set; }
                        public long BalIncUs11 { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJson> ScheduleJVoluntaryContributionDtls { get; set; }
                    public long TotalValueOfContribution { get; set; }
                    public long TotalValOfContrbnAppdTwrdsObj { get; set; }
                    public long TotalAmtInvestedUs11 { get; set; }
                    /// <summary>
                    /// As with the other totals, these four are plain values that callers keep in
                    /// line with the rows.
                    /// </summary>
                    public long TotalBalIncUs11 { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A1Json ScheduleJ_A1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJ_A2Json ScheduleJ_A2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs11_5Json ScheduleJUs11_5 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs13_3Json ScheduleJUs13_3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJson ScheduleJOtherInvstmts { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJson ScheduleJVoluntaryContribution { get; set; }
            }

            public partial class PARTA_BSJson
            {
                /// <summary>
                /// This is part of the balance sheet. Current assets, loans and current liabilities
                /// are nested objects with no omission hook, so every amount is written, 0
                /// included. A null nested object follows the serializer's setting.
                /// </summary>
                public class CurrentAssetsLoanAdvJson
                {
                    public class CurrentAssetsJson
                    {
                        public class CashNCashEquivalentsJson
                        {
                            public long BalWithBanks { get; set; }
                            public long CashInHand { get; set; }
                            public long Others { get; set; }
                            /// <summary>
                            /// TotCashNCashEquivalents is stored, not derived. With BalWithBanks
                            /// 700, CashInHand 200 and Others 100, the caller has to set it to 1000
                            /// itself.
                            /// </summary>
                            public long TotCashNCashEquivalents { get; set; }
                        }

                        public long Inventory { get; set; }
                        public long SundryDebtor { get; set; }
                        public long OtherCurrAssets { get; set; }
                        /// <summary>
                        /// TotCurrAssets is likewise set by callers; nothing here adds Inventory,
                        /// SundryDebtor, OtherCurrAssets or the cash figures.
                        /// </summary>
                        public long TotCurrAssets { get; set; }
                        public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                    }

                    public class CurrLiabilitiesProviosionsJson
                    {
                        public class CurrLiabilityJson
                        {
                            public long SundryCreditor { get; set; }
                            public long OtherPayable { get; set; }
                            /// <summary>
                            /// This total inside CurrLiabilityJson is separate from
                            /// TotCurrLiabilitiesandprovisions one level up, and both are set by
                            /// callers.
                            /// </summary>
                            public long TotalCurrLiabilitiesProviosions { get; set; }
                        }

                        public CurrLiabilityJson CurrLiability { get; set; }
                        public long Provisions { get; set; }
                        public long TotCurrLiabilitiesandprovisions { get; set; }
                    }
                    public CurrentAssetsJson CurrentAssets { get; set; }
                    public long LoansandAdvances { get; set; }
                    public long Total { get; set; }
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                    /// <summary>
                    /// NetCurrAssets is a stored figure; no code here subtracts liabilities from
                    /// assets to produce it.
                    /// </summary>
                    public long NetCurrAssets { get; set; }
                }

                public partial class ApplicationOfFundsJson
                {
                    public partial class CurrentAssetsLoanAdvJson
                    {
                        public CurrentAssetsJson CurrentAssets { get; set; }
                        public long LoansandAdvances { get; set; }
                        public long Total { get; set; }
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                        public long NetCurrAssets { get; set; }
                    }
                    /// <summary>
                    /// FixedAsset, InvstmntUS11_5 and CurrentAssetsLoanAdv carry no null-handling
                    /// attribute, so a null value follows the serializer's setting rather than
                    /// being dropped.
                    /// </summary>
                    public FixedAssetJson FixedAsset { get; set; }
                    public InvstmntUS11_5Json InvstmntUS11_5 { get; set; }
                    /// <summary>
                    /// TotalInvstmntUS11_5 is its own long beside the InvstmntUS11_5 object;
                    /// nothing here ties the two together.
                    /// </summary>
                    public long TotalInvstmntUS11_5 { get; set; }
                    public long InvestmentOtherThanUS11_5 { get; set; }
                    /// <summary>
                    /// Inside ApplicationOfFundsJson, the name CurrentAssetsLoanAdvJson resolves
                    /// first to the nested partial class above. This property therefore uses that
                    /// class and not PARTA_BSJson.CurrentAssetsLoanAdvJson, even though both
                    /// declare the same five members.
                    /// </summary>
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv { get; set; }
                    public long TotalApplicationOfFunds { get; set; }
                }
                /// <summary>
                /// Neither SourcesOfFund nor ApplicationOfFunds has a null-handling attribute, so a
                /// null value follows the serializer's setting rather than being dropped.
                /// </summary>
                public SourcesOfFundJson SourcesOfFund { get; set; }
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; }
            }
        }
    }
}
