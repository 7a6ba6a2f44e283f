/*
 * Holds the nested object tree that Newtonsoft.Json writes out as one return document. The root is
 * ITR4_22MainJson, whose ITR property holds an ITR4 object, and that object holds every section.
 * The classes only store values: a caller fills the properties and passes the root to the
 * serializer, which reads them back through their getters. Two mechanisms decide what appears in
 * the output. A JsonProperty attribute with NullValueHandling.Ignore drops its property when the
 * value is null. A public ShouldSerializeX method, found by name, drops property X when it returns
 * false, and several of these methods read sibling properties on the same object.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// The root of the tree. No JsonProperty names are given, so each JSON key is the C# property
    /// name and the output begins with an "ITR" object wrapping an "ITR4" object. Renaming a
    /// property here or below changes the key that is written. Renaming a nested class does not.
    /// </summary>
    public class ITR4_22MainJson
    {
        /// <summary>
        /// This property has no Ignore attribute, so whether a null ITR is written as null or left
        /// out depends on the serializer's own null setting.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Holds the ITR4 object and declares every section type it uses. The types are nested only
        /// for naming and share no state or behaviour.
        /// </summary>
        public class ITRJson
        {
            public ITR4Json ITR4 { get; set; }
            /// <summary>
            /// The properties marked NullValueHandling.Ignore disappear when null, whatever the
            /// serializer settings say, because the attribute overrides them. The nine unmarked
            /// ones (CreationInfo, Form_ITR4, PersonalInfo, FilingStatus, TaxComputation, TaxPaid,
            /// Refund, Verification, ScheduleBP) follow the serializer's setting, so leaving one of
            /// them null may write an explicit null key.
            /// </summary>
            public class ITR4Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR4JSON Form_ITR4 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80dJson Schedule80D { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
                public VerificationJson Verification { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                public SchedulebpJson ScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleitJson ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduletcsJson ScheduleTCS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonsalariesJson TDSonSalaries { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonoththansalsJson TDSonOthThanSals { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }
            }
            /// <summary>
            /// Has no ShouldSerialize methods, so every string here is offered to the serializer
            /// even when null or empty, and only the serializer's null setting can drop one.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }

                public string JSONCreationDate { get; set; }
                /// <summary>
                /// Starts as "Delhi" when the object is constructed and keeps that value unless the
                /// caller overwrites it. Assigning null afterwards does not bring the default back.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";

                /// <summary>
                /// A plain string. Nothing in this class computes or checks it, so whatever the
                /// caller assigns is written verbatim.
                /// </summary>
                public string Digest { get; set; }
            }
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                /// <summary>
                /// FormVer and SchemaVer both start as "Ver1.0" and keep it unless set. FormName,
                /// AssessmentYear and Description have no default and stay null until assigned.
                /// </summary>
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
                public string AssessmentYear { get; set; }
                public string Description { get; set; }
            }
            /// <summary>
            /// Only the two Aadhaar strings here are conditional. The name, address, PAN, DOB,
            /// EmployerCategory and Status are always offered to the serializer.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJSON AssesseeName { get; set; }
                public AddressJSON Address { get; set; }
                public string PAN { get; set; }
                public string DOB { get; set; }

                public string EmployerCategory { get; set; }
                public string Status { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Newtonsoft looks up this method by the exact name ShouldSerialize plus the
                /// property name and calls it while writing; a false result drops the key. Null and
                /// "" both return false, so an unset number leaves no key at all rather than an
                /// empty one. If AadhaarCardNo is renamed and this method is not, the condition
                /// silently stops applying. Reading JSON back ignores the method.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                /// <summary>
                /// Follows the same rule as AadhaarCardNo: null or empty leaves the key out. The
                /// two are checked independently, so both, either one or neither may appear.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The name parts have no conditions. MiddleName is offered even when null or
                /// empty, and the serializer's null setting alone decides whether a null is
                /// written.
                /// </summary>
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }
                    public string MiddleName { get; set; }
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// Each address field has its own emission rule, and the rules differ. Some fields
                /// drop only on null or empty, some also consult Shared.IsValidText, some numeric
                /// fields drop on zero, and a few always appear.
                /// </summary>
                public class AddressJSON
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// A null or empty value returns false before Shared.IsValidText is reached.
                    /// Otherwise the key is kept only when that helper returns true, so a non-empty
                    /// value the helper rejects is silently left out rather than reported.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (string.IsNullOrEmpty(ResidenceNo))
                            return false;
                        else if (Shared.IsValidText(ResidenceNo))
                            return true;
                        else
                            return false;
                    }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// Uses the same two-step test as ResidenceNo: the empty check first, then
                    /// Shared.IsValidText.
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName))
                            return false;
                        else if (Shared.IsValidText(ResidenceName))
                            return true;
                        else
                            return false;
                    }
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// Unlike ResidenceNo, no empty check runs first. A null or empty value goes
                    /// straight to Shared.IsValidText, and that helper's answer alone decides
                    /// whether the key is written.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (Shared.IsValidText(RoadOrStreet))
                            return true;
                        else
                            return false;
                    }
                    public string LocalityOrArea { get; set; }
                    /// <summary>
                    /// Uses the same single Shared.IsValidText test as RoadOrStreet, with no empty
                    /// check of its own.
                    /// </summary>
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (Shared.IsValidText(LocalityOrArea))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// CityOrTownOrDistrict and StateCode have no ShouldSerialize method, so both
                    /// are always offered to the serializer, null included.
                    /// </summary>
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Dropped when null or empty. PinCode and ZipCode are decided separately, so
                    /// all three keys may appear together if all three are set.
                    /// </summary>
                    public bool ShouldSerializeCountryCode()
                    {
                        if (string.IsNullOrEmpty(CountryCode))
                            return false;
                        else
                            return true;
                    }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// A long starts at 0, so an address whose PinCode was never set writes no
                    /// PinCode key. For the same reason, a real value of 0 can never be emitted.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// The string counterpart of PinCode, dropped on null or empty without any
                    /// check of PinCode.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// A null Phone removes the whole object. Once an instance exists, STDcode is
                    /// always written, even when it is 0.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public PhoneJson Phone
                    {
                        get;
                        set;
                    }
                    public class PhoneJson
                    {
                        public long STDcode { get; set; }
                        public string PhoneNo { get; set; }
                        /// <summary>
                        /// Only the exact empty string drops PhoneNo. Null passes the test and
                        /// returns true, so a null PhoneNo is still offered, and the serializer's
                        /// null setting decides whether it is written.
                        /// </summary>
                        public bool ShouldSerializePhoneNo()
                        {
                            if (PhoneNo == "")
                                return false;

                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// CountryCodeMobile and MobileNo have no condition, so both are written even
                    /// when left at 0, unlike the secondary pair below.
                    /// </summary>
                    public long CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public long CountryCodeMobileNoSec { get; set; }
                    /// <summary>
                    /// Dropped at 0, which is also its value when never set.
                    /// </summary>
                    public bool ShouldSerializeCountryCodeMobileNoSec()
                    {
                        if (CountryCodeMobileNoSec == 0)
                            return false;
                        else
                            return true;
                    }
                    public long MobileNoSec { get; set; }
                    /// <summary>
                    /// Checked independently of CountryCodeMobileNoSec. Setting only MobileNoSec
                    /// writes it without any secondary country code.
                    /// </summary>
                    public bool ShouldSerializeMobileNoSec()
                    {
                        if (MobileNoSec == 0)
                            return false;
                        else
                            return true;
                    }
                    public string EmailAddress { get; set; }

                    /// <summary>
                    /// EmailAddress above is always offered. For EmailAddressSec, the method below
                    /// already drops both null and "", and the attribute repeats the null case, so
                    /// an absent secondary address leaves no key either way.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string EmailAddressSec { get; set; }
                    public bool ShouldSerializeEmailAddressSec()
                    {
                        if (string.IsNullOrEmpty(EmailAddressSec))
                            return false;
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// Seven keys here depend on SeventhProvisio139. When it equals "N" exactly, all seven
            /// are left out. Any other value, including null or lowercase "n", lets each of them go
            /// on to its own test.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// ReturnFileSec, NewTaxRegime and OptingNewTaxRegime have no conditions. The longs
                /// are written as 0 when unset.
                /// </summary>
                public long ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                public long OptingNewTaxRegime { get; set; }
                public string Form10IEDate { get; set; }
                /// <summary>
                /// Dropped when null or empty. The acknowledgement number below is checked
                /// separately, so the date and the number can each appear without the other.
                /// </summary>
                public bool ShouldSerializeForm10IEDate()
                {
                    if (string.IsNullOrEmpty(Form10IEDate))
                        return false;
                    else
                        return true;
                }
                public long Form10IEAckNo { get; set; }
                /// <summary>
                /// Dropped at 0, so an acknowledgement number that was never set leaves no key.
                /// </summary>
                public bool ShouldSerializeForm10IEAckNo()
                {
                    if (Form10IEAckNo == 0)
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The switch itself is always written. The seven methods below read it, so its
                /// value at the moment of serialization decides their results.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// The test reads only SeventhProvisio139, not this flag's own value. Whether the
                /// flag holds "Y", "N" or null, the key is written unless the switch is "N".
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139i { get; set; }
                /// <summary>
                /// Three tests run in order. If the switch is "N", the key is dropped regardless of
                /// anything else. Otherwise a positive amount keeps it. Failing that,
                /// DepAmtAggAmtExcd1CrPrYrFlg equal to "Y" keeps it and writes 0. Examples: switch
                /// "Y", amount 0, flag "N" gives false; switch "Y", amount 0, flag "Y" gives true;
                /// switch "Y", amount -5, flag "N" gives false.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (AmtSeventhProvisio139i > 0)
                        return true;
                    else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// A switch-only test, the same as DepAmtAggAmtExcd1CrPrYrFlg: the key is written
                /// unless SeventhProvisio139 is "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Unlike the first amount, this test ignores the amount's own value. With the
                /// switch not "N", the key is written exactly when IncrExpAggAmt2LkTrvFrgnCntryFlg
                /// is "Y". So a positive amount with flag "N" is dropped, and flag "Y" with amount
                /// 0 writes 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                        return true;
                    else
                        return false;
                }

                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Another switch-only test: the key is written unless SeventhProvisio139 is "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Uses the same rule as AmtSeventhProvisio139ii, keyed on
                /// IncrExpAggAmt1LkElctrctyPrYrFlg. For example, switch "Y" with flag "y" gives
                /// false, because the comparison is an exact, case-sensitive match.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                        return true;
                    else
                        return false;
                }

                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// A switch-only test. The details list below is not tied to this flag or to the
                /// switch.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// This list is governed only by its null check. When SeventhProvisio139 is "N", a
                /// non-null list is still written even though the clauseiv7provisio139i flag is
                /// dropped. An empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec are each dropped on
                /// null or empty, independently of one another. None of them checks ReturnFileSec,
                /// so which keys appear depends only on what the caller filled in.
                /// </summary>
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AssesseeRep and AsseseeRepFlg are each dropped when null, but they are not tied
                /// to each other. The flag can be written without the object, or the object without
                /// the flag, and the flag's key keeps the spelling used here.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }
            }

            /// <summary>
            /// Only RepAadhaar is conditional. The name, capacity, address and PAN are always
            /// offered to the serializer.
            /// </summary>
            public class AssesseeRepJson
            {
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public string RepAadhaar { get; set; }
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(RepAadhaar))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Mostly flat longs with no conditions, so each is written, 0 included. The class
            /// computes nothing, and totals such as NetSalary, GrossTotIncome and TotalIncome hold
            /// whatever the caller assigned.
            /// </summary>
            public class IncomedeductionsJson
            {
                public long IncomeFromBusinessProf { get; set; }
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                /// <summary>
                /// Dropped when null. An empty list is not null and is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }
                public long IncomeNotifiedOther89A { get; set; }
                /// <summary>
                /// A null AllwncExemptUs10 drops the whole block, including its total.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Allwncexemptus10Json AllwncExemptUs10 { get; set; }

                public long Increliefus89A { get; set; }

                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }

                public long IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written when TypeOfHP has text. When TypeOfHP is null or empty, it is still
                /// written if GrossRentReceived or InterestPayable is non-zero, so the key then
                /// carries null or "". Example: TypeOfHP null, rent 0, interest 20000 gives true. A
                /// negative amount also counts as non-zero.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// These house-property amounts have no conditions and are written even when 0.
                /// Only TypeOfHP above reads them.
                /// </summary>
                public long GrossRentReceived { get; set; }
                public long TaxPaidlocalAuth { get; set; }
                public long AnnualValue { get; set; }
                public long AnnualValue30Percent { get; set; }
                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }


                /// <summary>
                /// IncomeOthSrc is always written. OthersInc below is dropped when null.
                /// </summary>
                public long IncomeOthSrc { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public class OthersincJson
                {
                    /// <summary>
                    /// The list has no attribute, so a non-null OthersInc holding a null list
                    /// follows the serializer's null setting.
                    /// </summary>
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }

                    public class OthersIncDtlsOthSrctype
                    {
                        public string OthSrcNatureDesc { get; set; }

                        /// <summary>
                        /// Dropped when null. An empty list is written as [].
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }
                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Kept only when OthSrcNatureDesc equals "OTH" exactly. Any other code,
                        /// null, or "oth" drops the key even if text was set. OthSrcOthAmount
                        /// beside it is always written.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (OthSrcNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public long OthSrcOthAmount { get; set; }

                        /// <summary>
                        /// DividendInc and NOT89AInc are optional blocks, each dropped when null.
                        /// Inside each, DateRange is also dropped when null, so an instance with no
                        /// range is written as {}.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five long buckets, always written once DateRange exists, 0 included.
                            /// Nothing here sums them or compares them with OthSrcOthAmount.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }

                        /// <summary>
                        /// Mirrors DividendInc, but its nested DaterangeJSon is a separate type
                        /// whose buckets are int. A value taken from a long needs an explicit cast
                        /// and must fit in int range.
                        /// </summary>
                        public class NOT89AIncJson
                        {
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            public class DaterangeJSon
                            {
                                public int Upto15Of6 { get; set; }
                                public int Upto15Of9 { get; set; }
                                public int Up16Of9To15Of12 { get; set; }
                                public int Up16Of12To15Of3 { get; set; }
                                public int Up16Of3To31Of3 { get; set; }
                            }
                        }
                    }
                }
                public class Allwncexemptus10Json
                {
                    /// <summary>
                    /// TotalAllwncExemptUs10 is stored as given, not summed from the list, and is
                    /// written even when 0.
                    /// </summary>
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public long TotalAllwncExemptUs10 { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Follows the same "OTH" rule as the other-source entries: SalOthNatOfInc
                        /// is written only when SalNatureDesc is exactly "OTH". SalOthAmount is
                        /// always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }
                public long DeductionUs57iia { get; set; }
                /// <summary>
                /// Declared as int, unlike the long Increliefus89A above, so only int-range values
                /// can be stored here.
                /// </summary>
                public int Increliefus89AOS { get; set; }

                public long GrossTotIncome { get; set; }
                /// <summary>
                /// Two parallel deduction blocks carry the same section amounts. This first one
                /// also carries three type strings. Neither block derives TotalChapVIADeductions
                /// from its parts, and neither has an Ignore attribute, so a null block follows the
                /// serializer's null setting.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }

                    /// <summary>
                    /// Each of the three type strings is dropped when null. An empty string is not
                    /// null and is still written.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB {get;set;}
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Has the same section amounts as UsrDeductUndChapVIA but no type strings. Nothing
                /// here copies values between the two blocks or caps one by the other.
                /// </summary>
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public class DeductundchapviaJson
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
                    public long Section80EEB {get;set;}
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA {get;set;}
                    public long Section80TTB { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                public long TotalIncome { get; set; }
            }
            /// <summary>
            /// Every amount is a plain long written as given. Nothing here checks that the figures
            /// agree with one another, such as the rebate against the payable tax.
            /// </summary>
            public class TaxcomputationJson
            {
                public long TotalTaxPayable { get; set; }
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long Section89 { get; set; }
                public long NetTaxLiability { get; set; }
                /// <summary>
                /// IntrstPay has no attribute, so a null value follows the serializer's null
                /// setting. Once an instance exists, its four amounts are always written.
                /// </summary>
                public IntrstpayJson IntrstPay { get; set; }
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                }
                public long TotTaxPlusIntrstPay { get; set; }
            }
            public class TaxpaidJson
            {
                public TaxespaidJson TaxesPaid { get; set; }
                /// <summary>
                /// TotalTaxesPaid is stored as given, not summed from the four payments.
                /// BalTaxPayable below is likewise a stored value.
                /// </summary>
                public class TaxespaidJson
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    public long TotalTaxesPaid { get; set; }
                }
                public long BalTaxPayable { get; set; }
            }
            public class RefundJson
            {
                public long RefundDue { get; set; }
                /// <summary>
                /// BankAccountDtls and its list have no conditions. UseForRefund is a string
                /// written exactly as assigned.
                /// </summary>
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }
                    public class AddtnlbankdetailJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }
                }
            }
            /// <summary>
            /// Four donation categories, each dropped when null, and each holding its own
            /// DoneewithpanJson list and totals. The four grand totals at the bottom are always
            /// written and are not computed from the categories.
            /// </summary>
            public class Schedule80gJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// One entry type shared by all four categories, so any change here alters the
                /// entries of every category. Its AddressDetail uses the top-level
                /// AddressdetailJson type.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }

                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
            }
            /// <summary>
            /// Unlike the personal address, PinCode here has no zero check, so a pin that was never
            /// set is written as 0.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// A single block with no conditions. The flags are strings written as given, and
            /// EligibleAmountOfDedn is stored rather than computed from the amounts beside it.
            /// </summary>
            public class Schedule80dJson
            {
                public Sec80dselffamsrctznhealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJson
                {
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
            public class TaxexmpintincdtlsJson
            {
                /// <summary>
                /// Dropped when null. Inside, the list has no attribute and OthersTotalTaxExe is
                /// stored, not summed.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike the "OTH" rule elsewhere, this test ignores NatureDesc.
                        /// OthNatOfInc is written whenever it holds text, whatever the nature code
                        /// is.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                    public long OthersTotalTaxExe { get; set; }
                }
            }
            /// <summary>
            /// Has no conditions. A null Declaration follows the serializer's null setting, and
            /// Capacity and Place are written as assigned.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
                public string Capacity { get; set; }
                public string Place { get; set; }
            }
            /// <summary>
            /// The whole block appears only when ITR4.TaxReturnPreparer is non-null. Inside it,
            /// ReImbFrmGov is always written, 0 included.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            public class SchedulebpJson
            {
                /// <summary>
                /// The four lists in this schedule are dropped when null. The PersumptiveInc44AD,
                /// PersumptiveInc44ADA, PersumptiveInc44AE and FinanclPartclrOfBusiness blocks have
                /// no attribute and follow the serializer's null setting.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Natofbus44adJson> NatOfBus44AD { get; set; }
                public class Natofbus44adJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAD { get; set; }
                    public string Description { get; set; }
                }
                public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }
                public class Persumptiveinc44adJson
                {
                    public long GrsTrnOverBank { get; set; }
                    public long GrsTrnOverAnyOthMode { get; set; }
                    /// <summary>
                    /// The 6 and 8 percent figures and TotPersumptiveInc44AD are stored as given.
                    /// Nothing here derives them from GrsTrnOverBank or GrsTrnOverAnyOthMode.
                    /// </summary>
                    public long PersumptiveInc44AD6Per { get; set; }
                    public long PersumptiveInc44AD8Per { get; set; }
                    public long TotPersumptiveInc44AD { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }
                public class Natofbus44adaJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeADA { get; set; }
                    public string Description { get; set; }
                }
                public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                public class PersumptiveInc44ADAJson
                {
                    public long GrsReceipt { get; set; }
                    public long TotPersumptiveInc44ADA { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
                public class Natofbus44aeJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// Each goods-carriage entry's PresumptiveIncome is stored, not calculated from
                /// TonnageCapacity or HoldingPeriod, and is written even when 0.
                /// </summary>
                public class Goodsdtlsus44aeJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public long TonnageCapacity { get; set; }
                    public long HoldingPeriod { get; set; }
                    public long PresumptiveIncome { get; set; }
                }
                public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }
                public class Persumptiveinc44aeJson
                {
                    public long TotPersumInc44AE { get; set; }
                    public long SalInterestByFirm { get; set; }
                    public long TotalPersumptiveInc { get; set; }
                    public long IncChargeableUnderBus { get; set; }
                }
                /// <summary>
                /// Dropped when null. TotalTurnoverGrsRcptGSTIN below is always written and is not
                /// summed from the list.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
                public long TotalTurnoverGrsRcptGSTIN { get; set; }
                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }
                /// <summary>
                /// Balance-sheet figures written as given. TotCapLiabilities and TotalAssets are
                /// not computed from the lines above them.
                /// </summary>
                public class FinanclpartclrofbusinessJson
                {
                    public long PartnerMemberOwnCapital { get; set; }
                    public long SecuredLoans { get; set; }
                    public long UnSecuredLoans { get; set; }
                    public long Advances { get; set; }
                    public long SundryCreditors { get; set; }
                    public long OthrCurrLiab { get; set; }
                    public long TotCapLiabilities { get; set; }
                    public long FixedAssets { get; set; }
                    public long Inventories { get; set; }
                    public long SundryDebtors { get; set; }
                    public long BalWithBanks { get; set; }
                    public long CashInHand { get; set; }
                    public long LoansAndAdvances { get; set; }
                    public long OtherAssets { get; set; }
                    public long TotalAssets { get; set; }
                }
            }

            public class ScheduleitJson
            {
                /// <summary>
                /// The list has no attribute. TotalTaxPayments is stored, not summed from the
                /// entries.
                /// </summary>
                public List<TaxpaymentsJSon> TaxPayment { get; set; }
                public class TaxpaymentsJSon
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Dropped on null or empty. The other payment fields are always written, with
                    /// SrlNoOfChaln and Amt as 0 when unset.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public long TotalTaxPayments { get; set; }
            }

            public class ScheduletcsJson
            {
                public List<TCSJson> TCS { get; set; }
                /// <summary>
                /// Each entry refers to the shared EmployerOrDeductorOrCollectDetlJson type. The
                /// three amounts are stored, and nothing here compares AmtTCSClaimedThisYear with
                /// TotalTCS.
                /// </summary>
                public class TCSJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long Amtfrom26AS { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
                public long TotalSchTCS { get; set; }
            }

            public class TdsonsalariesJson
            {
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                /// <summary>
                /// Uses the same shared collector type as the TCS entries. TotalTDSonSalaries is
                /// stored, not summed.
                /// </summary>
                public class TDSonSalaryJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
                public long TotalTDSonSalaries { get; set; }
            }
            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
                public class TDSonOthThanSalDtlsJson
                {
                    public string TANOfDeductor { get; set; }
                    public string DeductedYr { get; set; }
                    /// <summary>
                    /// Dropped on null or empty. BroughtFwdTDSAmt below is tested separately, so
                    /// either key can appear without the other.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (string.IsNullOrEmpty(DeductedYr))
                            return false;
                        else
                            return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Dropped at 0, which is also its value when never set. TDSCreditCarriedFwd
                    /// has no such test and is written even when 0.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDSonOthThanSals { get; set; }
            }

            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }
                public class TDS3DetailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// Dropped on null or empty. PANofTenant has no condition and is always
                    /// offered.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        else
                            return true;
                    }
                    public string DeductedYr { get; set; }
                    /// <summary>
                    /// The same empty rule as the other-than-salary entries. It is a separate
                    /// method on a separate type, so changing one does not change the other.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (string.IsNullOrEmpty(DeductedYr))
                            return false;
                        else
                            return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Dropped at 0. The remaining TDS amounts in this entry are always written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDS3Details { get; set; }
            }
            /// <summary>
            /// Shared by the TCS entries and the salary TDS entries, with both fields always
            /// offered. The other-than-salary entries and the TDS3 entries carry their own
            /// TANOfDeductor or tenant PAN instead of this type.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
