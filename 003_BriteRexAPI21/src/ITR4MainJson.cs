/*
 * Defines the object graph a caller fills in and passes to Json.NET to produce a nested tax-return
 * JSON document rooted at ITR, then ITR4. Class nesting mirrors object nesting, and with default
 * settings each property name is used unchanged as its key. Amounts, totals and flags are stored
 * as set: nothing here computes or validates them. The code decides only which keys appear.
 * NullValueHandling.Ignore drops null properties, and Json.NET asks a public bool ShouldSerializeX
 * method whether to write property X. Several of those methods read sibling properties, so set
 * related values before serializing.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root wrapper with a single ITR key. ITR has no null-suppression attribute, so an unset ITR
    /// is written as null unless the serializer settings drop nulls.
    /// </summary>
    public class ITR4MainJson
    {
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Holds the ITR4 object and scopes every section type. Section types are nested at this
        /// level so several parents can share them. AddressdetailJson is used by donee rows, and
        /// EmployerOrDeductorOrCollectDetlJson by both the TCS rows and the salary-TDS rows.
        /// </summary>
        public class ITRJson
        {
            public ITR4Json ITR4 { get; set; }

            /// <summary>
            /// By default Json.NET writes sections in declaration order. Sections marked
            /// NullValueHandling.Ignore vanish when left null. The nine unmarked ones
            /// (CreationInfo, Form_ITR4, PersonalInfo, FilingStatus, TaxComputation, TaxPaid,
            /// Refund, Verification, ScheduleBP) are written even when null, unless the
            /// serializer's own settings drop nulls.
            /// </summary>
            public class ITR4Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR4JSON Form_ITR4 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJson Schedule80D { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }

                public VerificationJson Verification { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                /// <summary>
                /// Unlike the schedules around it, ScheduleBP has no null-suppression. A document
                /// built without business data still carries a ScheduleBP key, null under default
                /// settings.
                /// </summary>
                public SchedulebpJson ScheduleBP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleitJson ScheduleIT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJson ScheduleTCS { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJson TDSonSalaries { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJson TDSonOthThanSals { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }
            }

            /// <summary>
            /// Metadata block of plain strings, written exactly as assigned.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// Written as given. No code in these classes derives it from the rest of the
                /// document, so it must be filled by the caller before serializing.
                /// </summary>
                public string Digest { get; set; }
                /// <summary>
                /// The initializer runs on construction, so the key is written as "Delhi" unless
                /// overwritten. When JSON lacking this key is read back, the default survives,
                /// because Json.NET only assigns keys it finds. An explicit null in the input
                /// replaces it.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// Form and schema identifiers are passed through as strings, with no format checks.
            /// </summary>
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                public string FormVer { get; set; }
                public string SchemaVer { get; set; }
                public string AssessmentYear { get; set; }
                public string Description { get; set; }
            }

            /// <summary>
            /// Identity block. Of its own fields, only the two Aadhaar values are conditional.
            /// AssesseeName, Address, PAN, DOB, EmployerCategory and Status are always written, as
            /// null if unset under default settings.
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
                /// Json.NET calls this by name before writing AadhaarCardNo. Null or "" returns
                /// false, so the key is left out rather than emitted empty. Any other text, even
                /// whitespace, is written.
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
                /// Same emptiness rule, applied independently of AadhaarCardNo, so either key, both
                /// or neither can appear.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// No conditional logic here. An unset MiddleName is written as null under default
                /// settings rather than dropped.
                /// </summary>
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }
                    public string MiddleName { get; set; }
                    public string SurNameOrOrgName { get; set; }
                }

                /// <summary>
                /// Mixes three suppression styles. String fields use IsNullOrEmpty checks, numeric
                /// fields treat 0 as unset, and Phone relies on NullValueHandling. StateCode,
                /// RoadOrStreet, LocalityOrArea and CityOrTownOrDistrict have no check and are
                /// always written.
                /// </summary>
                public class AddressJSON
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// Null or "" leaves the ResidenceNo key out. ResidenceName below applies the
                    /// same rule on its own.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (string.IsNullOrEmpty(ResidenceNo))
                            return false;
                        else
                            return true;
                    }

                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadOrStreet { get; set; }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Dropped when null or empty, while StateCode just above is written
                    /// regardless.
                    /// </summary>
                    public bool ShouldSerializeCountryCode()
                    {
                        if (string.IsNullOrEmpty(CountryCode))
                            return false;
                        else
                            return true;
                    }
                    public int PinCode { get; set; }

                    /// <summary>
                    /// PinCode is an int, so an unassigned pin is 0 and is dropped here. Because 0
                    /// is the signal, no value of 0 can reach the output. Example: 123456 is
                    /// written as 123456, while 0 leaves no PinCode key.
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
                    /// ZipCode is checked separately from PinCode, so both can be written, one of
                    /// them, or neither.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Null drops the whole Phone object. When it is present, STDcode is always
                    /// written and PhoneNo follows its own rule.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }
                    /// <summary>
                    /// The primary mobile pair has no guard, so both keys are written, as 0 when
                    /// never set, unlike the secondary pair below.
                    /// </summary>
                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }

                    public int CountryCodeMobileNoSec { get; set; }
                    /// <summary>
                    /// 0 means unset. This check ignores MobileNoSec, so a country code of 91 with
                    /// MobileNoSec 0 writes only CountryCodeMobileNoSec.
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
                    /// Checked on its own value alone, so a nonzero number is written even if
                    /// CountryCodeMobileNoSec is 0 and therefore absent.
                    /// </summary>
                    public bool ShouldSerializeMobileNoSec()
                    {
                        if (MobileNoSec == 0)
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// No guard: written even when null or empty.
                    /// </summary>
                    public string EmailAddress { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmailAddressSec { get; set; }

                    /// <summary>
                    /// Null is dropped by both the attribute and this method, and "" by this
                    /// method, so an empty secondary address in either form leaves no key.
                    /// </summary>
                    public bool ShouldSerializeEmailAddressSec()
                    {
                        if (string.IsNullOrEmpty(EmailAddressSec))
                            return false;
                        else
                            return true;
                    }

                    public class PhoneJson
                    {
                        /// <summary>
                        /// Plain int with no guard, so 0 is written whenever Phone exists.
                        /// </summary>
                        public int STDcode { get; set; }
                        public string PhoneNo { get; set; }
                        /// <summary>
                        /// Compares only with "". An empty string is dropped, but null passes the
                        /// test and reaches the writer, which emits null unless its settings ignore
                        /// nulls.
                        /// </summary>
                        public bool ShouldSerializePhoneNo()
                        {
                            if (PhoneNo == "")
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Filing choices, plus a SeventhProvisio139 cluster whose keys depend on that master
            /// flag and on per-item Y/N flags. The comparisons use C# string equality, which is
            /// ordinal and case-sensitive, so "n" or "No" does not count as "N". Flags must be set
            /// before serializing, since the methods read them at write time.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// Dropped when null. Nothing ties its presence to AsseseeRepFlg at the bottom of
                /// this class; each is handled separately.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                /// <summary>
                /// Int with no guard, written as 0 when unset.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                public string Form10IEDate { get; set; }
                /// <summary>
                /// The date stays a string and is dropped when null or "". Form10IEAckNo below is
                /// checked separately.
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
                /// A long in which 0 means unset, so an acknowledgement number of 0 is never
                /// written.
                /// </summary>
                public bool ShouldSerializeForm10IEAckNo()
                {
                    if (Form10IEAckNo == 0)
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Master flag for the block below, itself always written. Only the exact value "N"
                /// suppresses the dependent keys. Null, "" and "Y" all leave them eligible.
                /// </summary>
                public string SeventhProvisio139 { get; set; }

                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }

                /// <summary>
                /// Written unless the master flag is "N". This flag's own value is not consulted,
                /// so a null flag is emitted as null when the master flag is anything else.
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
                /// Decision order: a master flag of "N" omits the key; otherwise an amount above 0
                /// writes it; otherwise it is written only if DepAmtAggAmtExcd1CrPrYrFlg is "Y".
                /// Examples with master "Y": amount 0 and item flag "N" omits it; amount 0 and item
                /// flag "Y" writes 0; amount 5000 and item flag "N" writes 5000. A negative amount
                /// falls through to the flag test.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {

                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                    {
                        if (AmtSeventhProvisio139i > 0)
                            return true;
                        else
                        {
                            if (DepAmtAggAmtExcd1CrPrYrFlg == "Y")
                                return true;
                            else
                                return false;
                        }
                    }
                }

                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }

                /// <summary>
                /// Same master-flag-only rule as DepAmtAggAmtExcd1CrPrYrFlg: this flag's own value
                /// does not affect whether it is written.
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
                /// Unlike AmtSeventhProvisio139i, this ignores its own amount. When the master flag
                /// is not "N", it is written only if IncrExpAggAmt2LkTrvFrgnCntryFlg is "Y".
                /// Example: master "Y", flag "N", amount 300000 omits the key. With flag "Y" and
                /// amount 0, the key is written as 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                    {
                        if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                            return true;
                        else
                            return false;
                    }
                }

                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }

                /// <summary>
                /// Written unless the master flag is "N", whatever this flag holds.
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
                /// Same two-step rule as AmtSeventhProvisio139ii, keyed on
                /// IncrExpAggAmt1LkElctrctyPrYrFlg, with the amount itself never consulted.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                    {
                        if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                            return true;
                        else
                            return false;
                    }
                }

                public string ReceiptNo { get; set; }
                /// <summary>
                /// This and the next three reference fields are each dropped when null or empty,
                /// each checked independently. None of the checks reads ReturnFileSec, so which
                /// ones appear depends only on which the caller fills.
                /// </summary>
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
                /// Null drops the key; an empty string is still written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }
            }

            /// <summary>
            /// Representative details. Only RepAadhaar is conditional; the other four strings are
            /// written even when null.
            /// </summary>
            public class AssesseeRepJson
            {
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public string RepAadhaar { get; set; }
                /// <summary>
                /// Null or "" leaves RepAadhaar out, so a representative can appear without it.
                /// </summary>
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(RepAadhaar))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Income and deduction figures as ints, with every int written even when 0. TypeOfHP
            /// is the only conditional scalar, and AllwncExemptUs10 and OthersInc are dropped when
            /// null. No figure is derived from another here: NetSalary, IncomeFromSal,
            /// TotalIncomeOfHP, GrossTotIncome and TotalIncome are whatever the caller stored.
            /// </summary>
            public class IncomedeductionsJson
            {
                public int IncomeFromBusinessProf { get; set; }
                public int GrossSalary { get; set; }
                public int Salary { get; set; }
                public int PerquisitesValue { get; set; }
                public int ProfitsInSalary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10Json AllwncExemptUs10 { get; set; }
                public int NetSalary { get; set; }
                public int DeductionUs16 { get; set; }
                public int DeductionUs16ia { get; set; }
                public int EntertainmntalwncUs16ii { get; set; }
                public int ProfessionalTaxUs16iii { get; set; }
                public int IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written when it has text, or when it is empty but GrossRentReceived or
                /// InterestPayable is nonzero, in which case the key carries null or "". Example:
                /// TypeOfHP null, rent 0 and interest 12000 writes TypeOfHP as null; all three
                /// empty or zero omits it. The method reads two later-declared properties, so set
                /// them first.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else
                    {
                        if (GrossRentReceived != 0 || InterestPayable != 0)
                            return true;
                        else
                            return false;
                    }
                }
                public int GrossRentReceived { get; set; }
                public int TaxPaidlocalAuth { get; set; }
                public int AnnualValue { get; set; }
                public int AnnualValue30Percent { get; set; }
                public int InterestPayable { get; set; }
                public int ArrearsUnrealizedRentRcvd { get; set; }
                public int TotalIncomeOfHP { get; set; }
                public int IncomeOthSrc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public int DeductionUs57iia { get; set; }
                public int GrossTotIncome { get; set; }
                /// <summary>
                /// Neither deduction block has a null guard, so both keys are written even when
                /// unset.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public int TotalIncome { get; set; }

                /// <summary>
                /// Exempt allowance rows plus a total that is stored, not summed from the rows. A
                /// null list is written as null under default settings, and an empty list as [].
                /// </summary>
                public class Allwncexemptus10Json
                {
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public int TotalAllwncExemptUs10 { get; set; }

                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Written only when SalNatureDesc is exactly "OTH". Any other code,
                        /// including null or "oth", drops it whatever its own value. Example:
                        /// SalNatureDesc "OTH" with SalOthNatOfInc null writes the key as null.
                        /// SalOthAmount below is always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public int SalOthAmount { get; set; }
                    }
                }

                public class OthersincJson
                {
                    /// <summary>
                    /// Rows only; unlike the allowance block, no total field sits beside the list.
                    /// </summary>
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }

                    public class OthersIncDtlsOthSrctype
                    {
                        public string OthSrcNatureDesc { get; set; }
                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Same rule as SalOthNatOfInc: kept only when OthSrcNatureDesc equals
                        /// "OTH" exactly, regardless of its own content.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (OthSrcNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public int OthSrcOthAmount { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }

                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            /// <summary>
                            /// Once DateRange exists, all five ints are written, zeros included.
                            /// They are neither summed nor compared with OthSrcOthAmount.
                            /// </summary>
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

                /// <summary>
                /// Mirrors DeductundchapviaJson field for field, plus three type strings beside
                /// Section80DD, Section80DDB and Section80U that disappear when null.
                /// TotalChapVIADeductions is stored, not computed from the sections.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public int Section80C { get; set; }
                    public int Section80CCC { get; set; }
                    public int Section80CCDEmployeeOrSE { get; set; }
                    public int Section80CCD1B { get; set; }
                    public int Section80CCDEmployer { get; set; }
                    public int Section80D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public int Section80DD { get; set; }
                    public int Section80DDB { get; set; }
                    public int Section80E { get; set; }
                    public int Section80EE { get; set; }
                    public int Section80EEA { get; set; }
                    public int Section80EEB { get; set; }
                    public int Section80G { get; set; }
                    public int Section80GG { get; set; }
                    public int Section80GGC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public int Section80U { get; set; }
                    public int Section80TTA { get; set; }
                    public int Section80TTB { get; set; }
                    public int TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Same section amounts without the type strings. No code here relates these values
                /// to those in UsrdeductundchapviaJson.
                /// </summary>
                public class DeductundchapviaJson
                {
                    public int Section80C { get; set; }
                    public int Section80CCC { get; set; }
                    public int Section80CCDEmployeeOrSE { get; set; }
                    public int Section80CCD1B { get; set; }
                    public int Section80CCDEmployer { get; set; }
                    public int Section80D { get; set; }
                    public int Section80DD { get; set; }
                    public int Section80DDB { get; set; }
                    public int Section80E { get; set; }
                    public int Section80EE { get; set; }
                    public int Section80EEA { get; set; }
                    public int Section80EEB { get; set; }
                    public int Section80G { get; set; }
                    public int Section80GG { get; set; }
                    public int Section80GGC { get; set; }
                    public int Section80U { get; set; }
                    public int Section80TTA { get; set; }
                    public int Section80TTB { get; set; }
                    public int TotalChapVIADeductions { get; set; }
                }
            }

            /// <summary>
            /// Tax figures are stored as given. No arithmetic links TotalTaxPayable, Rebate87A,
            /// TaxPayableOnRebate, EducationCess, GrossTaxLiability, NetTaxLiability or
            /// TotTaxPlusIntrstPay, so any consistency between them comes from the caller.
            /// </summary>
            public class TaxcomputationJson
            {
                public int TotalTaxPayable { get; set; }
                public int Rebate87A { get; set; }
                public int TaxPayableOnRebate { get; set; }
                public int EducationCess { get; set; }
                public int GrossTaxLiability { get; set; }
                public int Section89 { get; set; }
                public int NetTaxLiability { get; set; }
                /// <summary>
                /// No null guard, so an unset interest block is written as null under default
                /// settings.
                /// </summary>
                public IntrstpayJson IntrstPay { get; set; }
                public int TotTaxPlusIntrstPay { get; set; }

                /// <summary>
                /// Four ints, written even when 0. They are not added into TotTaxPlusIntrstPay
                /// here.
                /// </summary>
                public class IntrstpayJson
                {
                    public int IntrstPayUs234A { get; set; }
                    public int IntrstPayUs234B { get; set; }
                    public int IntrstPayUs234C { get; set; }
                    public int LateFilingFee234F { get; set; }
                }
            }

            /// <summary>
            /// BalTaxPayable and TotalTaxesPaid are stored values. Neither is recomputed from the
            /// payment lines or from TaxComputation.
            /// </summary>
            public class TaxpaidJson
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public int BalTaxPayable { get; set; }

                public class TaxespaidJson
                {
                    public int AdvanceTax { get; set; }
                    public int TDS { get; set; }
                    public int TCS { get; set; }
                    public int SelfAssessmentTax { get; set; }
                    public int TotalTaxesPaid { get; set; }
                }
            }

            /// <summary>
            /// RefundDue and BankAccountDtls are always written. The bank list has no guard, so a
            /// null list appears as null.
            /// </summary>
            public class RefundJson
            {
                public int RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }

                public class BankaccountdtlsJson
                {
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }

                    /// <summary>
                    /// UseForRefund is a free string. Nothing limits how many rows carry any given
                    /// value.
                    /// </summary>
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
            /// Four optional donation groups share the DoneewithpanJson row type, and each is
            /// dropped when null. The four schedule totals below are always written and are not
            /// derived from the groups.
            /// </summary>
            public class Schedule80gJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public int TotalDonationsUs80GCash { get; set; }
                public int TotalDonationsUs80GOtherMode { get; set; }
                public int TotalDonationsUs80G { get; set; }
                public int TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// Group totals are stored fields, independent of the DoneeWithPan rows; the other
                /// three groups follow the same layout.
                /// </summary>
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentCash { get; set; }
                    public int TotDon100PercentOtherMode { get; set; }
                    public int TotDon100Percent { get; set; }
                    public int TotEligibleDon100Percent { get; set; }
                }

                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentNoApprReqdCash { get; set; }
                    public int TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public int TotDon50PercentNoApprReqd { get; set; }
                    public int TotEligibleDon50Percent { get; set; }
                }

                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentApprReqdCash { get; set; }
                    public int TotDon100PercentApprReqdOtherMode { get; set; }
                    public int TotDon100PercentApprReqd { get; set; }
                    public int TotEligibleDon100PercentApprReqd { get; set; }
                }

                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentApprReqdCash { get; set; }
                    public int TotDon50PercentApprReqdOtherMode { get; set; }
                    public int TotDon50PercentApprReqd { get; set; }
                    public int TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// Row shared by all four groups. DonationAmt and EligibleDonationAmt are stored
                /// independently of the cash and other-mode amounts, so no sum is enforced.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public int DonationAmtCash { get; set; }
                    public int DonationAmtOtherMode { get; set; }
                    public int DonationAmt { get; set; }
                    public int EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Unlike AddressJSON.PinCode, this PinCode has no guard and is written as 0 when
            /// unset.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public int PinCode { get; set; }
            }

            /// <summary>
            /// A single nested block with no null guard, so the Sec80DSelfFamSrCtznHealth key is
            /// written even when null.
            /// </summary>
            public class Schedule80dJson
            {
                public Sec80dselffamsrctznhealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                /// <summary>
                /// Two parallel sets of amounts, one for self and family and one for parents, each
                /// beside a senior-citizen flag string. All amounts are written whatever the flags
                /// say, and EligibleAmountOfDedn is stored, not computed.
                /// </summary>
                public class Sec80dselffamsrctznhealthJson
                {
                    public string SeniorCitizenFlag { get; set; }
                    public int SelfAndFamily { get; set; }
                    public int HealthInsPremSlfFam { get; set; }
                    public int PrevHlthChckUpSlfFam { get; set; }
                    public int SelfAndFamilySeniorCitizen { get; set; }
                    public int HlthInsPremSlfFamSrCtzn { get; set; }
                    public int PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public int MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public int Parents { get; set; }
                    public int HlthInsPremParents { get; set; }
                    public int PrevHlthChckUpParents { get; set; }
                    public int ParentsSeniorCitizen { get; set; }
                    public int HlthInsPremParentsSrCtzn { get; set; }
                    public int PrevHlthChckUpParentsSrCtzn { get; set; }
                    public int MedicalExpParentsSrCtzn { get; set; }
                    public int EligibleAmountOfDedn { get; set; }
                }
            }

            /// <summary>
            /// Only wrapper level here, and OthersInc is dropped when null. OthersTotalTaxExe is
            /// stored, not summed from the rows.
            /// </summary>
            public class TaxexmpintincdtlsJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public int OthersTotalTaxExe { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike SalOthNatOfInc and OthSrcOthNatOfInc, this checks only its own
                        /// emptiness, never NatureDesc. Text is written even when NatureDesc is not
                        /// "OTH".
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public int OthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// No conditional members: Declaration, Capacity, Place and the three declaration
            /// strings are written even when null.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }
                public string Place { get; set; }

                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }

            /// <summary>
            /// The whole block is optional at the ITR4 level. Inside it, ReImbFrmGov is an
            /// unguarded int, written as 0 when unset.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public int ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Business schedule. The five lists are each dropped when null, while the three
            /// presumptive-income blocks, TotalTurnoverGrsRcptGSTIN and FinanclPartclrOfBusiness
            /// are always written. Totals such as TotalTurnoverGrsRcptGSTIN are stored, not summed
            /// from their lists.
            /// </summary>
            public class SchedulebpJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adJson> NatOfBus44AD { get; set; }
                public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }
                public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
                public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public int TotalTurnoverGrsRcptGSTIN { get; set; }
                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }

                public class Natofbus44adJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAD { get; set; }
                    public string Description { get; set; }
                }

                /// <summary>
                /// The two turnover amounts, both percentage-labelled incomes and
                /// TotPersumptiveInc44AD are independent stored ints; no rate is applied here.
                /// </summary>
                public class Persumptiveinc44adJson
                {
                    public int GrsTrnOverBank { get; set; }
                    public int GrsTrnOverAnyOthMode { get; set; }
                    public int PersumptiveInc44AD6Per { get; set; }
                    public int PersumptiveInc44AD8Per { get; set; }
                    public int TotPersumptiveInc44AD { get; set; }
                }

                public class Natofbus44adaJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeADA { get; set; }
                    public string Description { get; set; }
                }

                public class PersumptiveInc44ADAJson
                {
                    public int GrsReceipt { get; set; }
                    public int TotPersumptiveInc44ADA { get; set; }
                }

                public class Natofbus44aeJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }

                /// <summary>
                /// Per-vehicle row. PresumptiveIncome is stored as given and is not derived from
                /// TonnageCapacity or HoldingPeriod.
                /// </summary>
                public class Goodsdtlsus44aeJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public int TonnageCapacity { get; set; }
                    public int HoldingPeriod { get; set; }
                    public int PresumptiveIncome { get; set; }
                }

                /// <summary>
                /// The four ints are stored separately; TotalPersumptiveInc and
                /// IncChargeableUnderBus are not computed from the other blocks.
                /// </summary>
                public class Persumptiveinc44aeJson
                {
                    public int TotPersumInc44AE { get; set; }
                    public int SalInterestByFirm { get; set; }
                    public int TotalPersumptiveInc { get; set; }
                    public int IncChargeableUnderBus { get; set; }
                }

                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public int AmtTurnGrossRcptGSTIN { get; set; }
                }

                /// <summary>
                /// Balance-sheet figures. TotCapLiabilities and TotalAssets are stored, not summed
                /// from the lines above them, so no balance between the two is enforced.
                /// </summary>
                public class FinanclpartclrofbusinessJson
                {
                    public int PartnerMemberOwnCapital { get; set; }
                    public int SecuredLoans { get; set; }
                    public int UnSecuredLoans { get; set; }
                    public int Advances { get; set; }
                    public int SundryCreditors { get; set; }
                    public int OthrCurrLiab { get; set; }
                    public int TotCapLiabilities { get; set; }
                    public int FixedAssets { get; set; }
                    public int Inventories { get; set; }
                    public int SundryDebtors { get; set; }
                    public int BalWithBanks { get; set; }
                    public int CashInHand { get; set; }
                    public int LoansAndAdvances { get; set; }
                    public int OtherAssets { get; set; }
                    public int TotalAssets { get; set; }
                }
            }

            /// <summary>
            /// Payment rows plus a stored total. TotalTaxPayments is not summed from the Amt
            /// values.
            /// </summary>
            public class ScheduleitJson
            {
                public List<TaxpaymentsJSon> TaxPayment { get; set; }
                public int TotalTaxPayments { get; set; }

                public class TaxpaymentsJSon
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Null or "" drops PaymentType. BSRCode, DateDep, SrlNoOfChaln and Amt are
                    /// always written.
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
                    public int SrlNoOfChaln { get; set; }
                    public int Amt { get; set; }
                }
            }

            /// <summary>
            /// TotalSchTCS is stored independently of the rows' TotalTCS and AmtTCSClaimedThisYear
            /// values.
            /// </summary>
            public class ScheduletcsJson
            {
                public List<TCSJson> TCS { get; set; }
                public int TotalSchTCS { get; set; }

                public class TCSJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int Amtfrom26AS { get; set; }
                    public int TotalTCS { get; set; }
                    public int AmtTCSClaimedThisYear { get; set; }
                }
            }

            /// <summary>
            /// TotalTDSonSalaries is a stored figure, not summed from TotalTDSSal across rows.
            /// </summary>
            public class TdsonsalariesJson
            {
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public int TotalTDSonSalaries { get; set; }

                public class TDSonSalaryJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int IncChrgSal { get; set; }
                    public int TotalTDSSal { get; set; }
                }
            }

            /// <summary>
            /// Rows carry their own deductor TAN rather than the shared
            /// EmployerOrDeductorOrCollectDetlJson. TotalTDSonOthThanSals is stored, not summed.
            /// </summary>
            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
                public int TotalTDSonOthThanSals { get; set; }

                public class TDSonOthThanSalDtlsJson
                {
                    public string TANOfDeductor { get; set; }
                    public string DeductedYr { get; set; }
                    /// <summary>
                    /// Here DeductedYr is a string, dropped when null or "". The tenant rows below
                    /// hold an int of the same name, with 0 as the unset marker.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (string.IsNullOrEmpty(DeductedYr))
                            return false;
                        else
                            return true;
                    }
                    public int BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// 0 means nothing brought forward and omits the key. TDSCreditCarriedFwd
                    /// further down is always written and not derived from these amounts.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }
                    public int TDSDeducted { get; set; }
                    public int TDSClaimed { get; set; }
                    public int GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public int TDSCreditCarriedFwd { get; set; }
                }
            }

            /// <summary>
            /// Same layout as the non-salary TDS rows, except for the leading tenant identity
            /// fields and an int DeductedYr. TotalTDS3Details is stored, not summed.
            /// </summary>
            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }
                public int TotalTDS3Details { get; set; }

                public class TDS3DetailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// Null or "" drops AadhaarofTenant, while PANofTenant above is always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        else
                            return true;
                    }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// An int year where 0 means unset and omits the key. Any other number, even
                    /// one that is not a plausible year, is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr == 0)
                            return false;
                        else
                            return true;
                    }
                    public int BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Same zero-means-absent rule as the non-salary TDS rows. The remaining
                    /// amounts are unguarded and written even when 0.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }
                    public int TDSDeducted { get; set; }
                    public int TDSClaimed { get; set; }
                    public int GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public int TDSCreditCarriedFwd { get; set; }
                }
            }

            /// <summary>
            /// Shared by TCS and salary-TDS rows. Both strings are written even when null.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
