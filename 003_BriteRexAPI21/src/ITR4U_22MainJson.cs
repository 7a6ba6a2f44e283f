/*
 * Defines the object graph that Newtonsoft.Json turns into a tax form JSON document: an ITR object
 * holding one ITR4 object, whose properties are the sections (creation info, personal info, filing
 * status, income and deductions, tax computation, taxes paid, refund, schedules, verification).
 * The classes only carry data. No member computes a total or checks one figure against another, so
 * the caller sets every value before serializing. The output shape is trimmed in two ways.
 * Properties marked NullValueHandling.Ignore drop out when null. Public ShouldSerialize methods,
 * which Json.NET finds by naming convention, drop strings that are empty, numbers that are zero,
 * or fields whose controlling flag says they do not apply. C# class nesting only scopes type
 * names; the JSON nesting comes from properties alone.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    /// <summary>
    /// Root object handed to the serializer. Its one property becomes the top-level "ITR" key. It
    /// also scopes the section classes from AssesseeRepJson onward, which ITR4Json names directly
    /// because nested classes see the types of their enclosing class.
    /// </summary>
    public class ITR4U_22MainJson
    {
        /// <summary>
        /// Holds the whole document. With no attribute, an unset value is written as a null "ITR"
        /// rather than omitted, unless the serializer settings themselves ignore nulls.
        /// </summary>
        public ITRJson ITR { get; set; }



        /// <summary>
        /// Wraps exactly one form object, so the output has the shape {"ITR":{"ITR4":{...}}}.
        /// Classes nested here and classes nested in the enclosing class differ only in C# scope,
        /// not in where they land in the JSON.
        /// </summary>
        public class ITRJson
        {
            public ITR4Json ITR4 { get; set; }
            /// <summary>
            /// Each property becomes one section key under ITR4. Sections without an attribute are
            /// always written, null or not. Sections marked NullValueHandling.Ignore vanish when
            /// left null, so a caller drops an optional schedule simply by not assigning it.
            /// </summary>
            public class ITR4Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR4JSON Form_ITR4 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                /// <summary>
                /// Omitted when null, so a form with no PartA_139_8A data carries no such key at
                /// all rather than an empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson PartA_139_8A { get; set; }
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// Renames the key to PartB-ATI, a name no C# identifier can take; in code the
                /// property is still read and set as PartB_ATI.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]                                
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
                /// <summary>
                /// Verification has no attribute, so it is written even when unset, unlike the
                /// preparer section just below it.
                /// </summary>
                public VerificationJson Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                /// <summary>
                /// ScheduleBP carries no attribute and is always written. ScheduleIT, ScheduleTCS
                /// and the three TDS schedules after it are left out when null.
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
            /// Plain strings copied into the output as given. Nothing here formats JSONCreationDate
            /// or computes Digest, so the caller supplies both in final form.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// Every new instance starts with this city. A caller that never assigns the
                /// property still sends it, and assigning null writes null.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
                public string Digest { get; set; }
            }
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                /// <summary>
                /// Both version strings start as Ver1.0 on construction and keep that value unless
                /// overwritten. FormName, AssessmentYear and Description start null.
                /// </summary>
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
                public string AssessmentYear { get; set; }
                public string Description { get; set; }
            }
            /// <summary>
            /// Identity and contact data. PAN, DOB, EmployerCategory and Status are always written;
            /// the two Aadhaar fields are written only when filled.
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
                /// Json.NET calls a public bool method named ShouldSerialize plus a property name
                /// before writing that property. Here both null and empty return false, so the key
                /// disappears. A string of spaces counts as filled and is written.
                /// </summary>
                public Boolean ShouldSerializeAadhaarCardNo()
                {
                    return String.IsNullOrEmpty(AadhaarCardNo) ? false : true;
                }

                public string AadhaarEnrolmentId { get; set; }
                /// <summary>
                /// Same rule as the Aadhaar number. Nothing ties the two together, so both, one or
                /// neither may appear.
                /// </summary>
                public Boolean ShouldSerializeAadhaarEnrolmentId()
                {
                    return String.IsNullOrEmpty(AadhaarEnrolmentId) ? false : true;
                }

                /// <summary>
                /// No ShouldSerialize methods here, so an absent middle name is still written, as
                /// an empty string or null depending on what the caller stored.
                /// </summary>
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }
                    public string MiddleName { get; set; }
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// Mixes always-written fields with optional ones. Road, locality, city, state,
                /// primary mobile and primary email are always written; the others drop out when
                /// empty or zero.
                /// </summary>
                public class AddressJSON
                {

                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// ResidenceNo and ResidenceName are each omitted on their own when null or
                    /// empty.
                    /// </summary>
                    public Boolean ShouldSerializeResidenceNo()
                    {
                        return String.IsNullOrEmpty(ResidenceNo) ? false : true;
                    }

                    public string ResidenceName { get; set; }
                    public Boolean ShouldSerializeResidenceName()
                    {
                        return String.IsNullOrEmpty(ResidenceName) ? false : true;
                    }

                    public string RoadOrStreet { get; set; }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }

                    /// <summary>
                    /// CountryCode is optional, but StateCode just above has no such method and is
                    /// written even when empty.
                    /// </summary>
                    public string CountryCode { get; set; }
                    public Boolean ShouldSerializeCountryCode()
                    {
                        return String.IsNullOrEmpty(CountryCode) ? false : true;
                    }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// A PIN of 0 is treated as absent: 0 omits the key, and any non-zero value,
                    /// negative included, is written. Zero therefore cannot be sent as a real
                    /// value.
                    /// </summary>
                    public Boolean ShouldSerializePinCode()
                    {
                        return PinCode == 0 ? false : true;
                    }

                    /// <summary>
                    /// Dropped when null or empty. It is checked separately from PinCode, so both
                    /// may appear together.
                    /// </summary>
                    public string ZipCode { get; set; }
                    public Boolean ShouldSerializeZipCode()
                    {
                        return String.IsNullOrEmpty(ZipCode) ? false : true;
                    }
                    /// <summary>
                    /// The nested phone object is left out only when the reference is null. An
                    /// assigned PhoneJson is always written with its STDcode.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }

                    /// <summary>
                    /// These two have no ShouldSerialize method, so 0 is written as 0.
                    /// </summary>
                    public long CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    
                    public long CountryCodeMobileNoSec { get;set; }
                    /// <summary>
                    /// The secondary country code and number are each dropped when 0 and are
                    /// checked separately. A non-zero code with a zero number writes the code
                    /// alone.
                    /// </summary>
                    public Boolean ShouldSerializeCountryCodeMobileNoSec()
                    {
                        return CountryCodeMobileNoSec == 0 ? false : true;
                    }
                    public long MobileNoSec { get; set; }
                    public Boolean ShouldSerializeMobileNoSec()
                    {
                        return MobileNoSec == 0 ? false : true;
                    }
                    
                    public string EmailAddress { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmailAddressSec { get; set; }
                    /// <summary>
                    /// The attribute drops null through the serializer. This method also drops the
                    /// empty string, which the attribute alone would still write.
                    /// </summary>
                    public Boolean ShouldSerializeEmailAddressSec()
                    {
                        return String.IsNullOrEmpty(EmailAddressSec) ? false : true;
                    }

                    /// <summary>
                    /// STDcode is always written; PhoneNo is written only under the check below.
                    /// </summary>
                    public class PhoneJson
                    {
                        public long STDcode { get; set; }
                        public string PhoneNo { get; set; }
                        public Boolean ShouldSerializePhoneNo()
                        {
                            // Tests only for the exact empty string. "" is omitted, but null
                            // returns true and is left to the serializer's null handling.
                            return PhoneNo == "" ? false : true;
                        }
                    }
                }
            }
            /// <summary>
            /// Filing details. SeventhProvisio139 acts as a switch: when it equals N, the three
            /// flag strings, the three amounts and clauseiv7provisio139i are all left out, whatever
            /// their own values.
            /// </summary>
            public class FilingstatusJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                /// <summary>
                /// ReturnFileSec, NewTaxRegime and OptingNewTaxRegime have no conditions and are
                /// written even when 0 or null.
                /// </summary>
                public long ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                public long OptingNewTaxRegime { get; set; }
                public string Form10IEDate { get; set; }
                /// <summary>
                /// Form10IEDate is dropped when null or empty, and Form10IEAckNo below when 0. The
                /// two are checked independently.
                /// </summary>
                public Boolean ShouldSerializeForm10IEDate()
                {
                    return String.IsNullOrEmpty(Form10IEDate) ? false : true;
                }
                public long Form10IEAckNo { get; set; }
                public Boolean ShouldSerializeForm10IEAckNo()
                {
                    return Form10IEAckNo == 0 ? false : true;
                }
                /// <summary>
                /// Compared with == against the exact string N. Null, empty or a lowercase n all
                /// count as not N and let every dependent field through.
                /// </summary>
                public string SeventhProvisio139 { get; set; }               
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// Written whenever the switch is not N, whatever this flag's own value, null
                /// included.
                /// </summary>
                public Boolean ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    return SeventhProvisio139 == "N" ? false : true;
                }
                public long AmtSeventhProvisio139i { get; set; }
                /// <summary>
                /// Trace: a switch of N returns false at once. Otherwise a positive amount such as
                /// 150000 is written even if the flag is N. An amount of 0 is still written when
                /// the flag is Y. Only a non-positive amount with a flag other than Y is dropped.
                /// </summary>
                public Boolean ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (AmtSeventhProvisio139i > 0) return true;
                    else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true;
                    else return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public Boolean ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    return SeventhProvisio139 == "N" ? false : true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Unlike the first amount, this one depends on the flag alone. With the switch not
                /// N and the flag Y it is written even at 0; with the flag N a positive amount is
                /// still dropped.
                /// </summary>
                public Boolean ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true;
                    else return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public Boolean ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    return SeventhProvisio139 == "N" ? false : true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Same rule as the second amount, keyed on IncrExpAggAmt1LkElctrctyPrYrFlg:
                /// written only when the switch is not N and that flag is exactly Y.
                /// </summary>
                public Boolean ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true;
                    else return false;
                }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// Like the other flags, written whenever the switch is not N.
                /// </summary>
                public Boolean ShouldSerializeclauseiv7provisio139i()
                {
                    return SeventhProvisio139 == "N" ? false : true;
                }
                /// <summary>
                /// The details list is not tied to the switch or to its flag. It is dropped only
                /// when null, so an empty list is written as [] even when SeventhProvisio139 is N.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                public string ReceiptNo { get; set; }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec each disappear on
                /// their own when null or empty. Nothing links them to ReturnFileSec.
                /// </summary>
                public Boolean ShouldSerializeReceiptNo()
                {
                    return String.IsNullOrEmpty(ReceiptNo) ? false : true;
                }
                public string NoticeNo { get; set; }
                public Boolean ShouldSerializeNoticeNo()
                {
                    return String.IsNullOrEmpty(NoticeNo) ? false : true;
                }
                public string OrigRetFiledDate { get; set; }
                public Boolean ShouldSerializeOrigRetFiledDate()
                {
                    return String.IsNullOrEmpty(OrigRetFiledDate) ? false : true;
                }
                public string NoticeDateUnderSec { get; set; }
                public Boolean ShouldSerializeNoticeDateUnderSec()
                {
                    return String.IsNullOrEmpty(NoticeDateUnderSec) ? false : true;
                }
                /// <summary>
                /// Dropped only when null, through the attribute. An empty string is still written
                /// because there is no ShouldSerialize method.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }
            }
            /// <summary>
            /// Written only when the caller assigns it on ITR4Json, which omits it when null.
            /// Inside, PAN, Name, AssessmentYear and the plain flag strings are always written.
            /// </summary>
            public class PartA_139_8AJson
            {
                   public string PAN { get; set; }
                   public string Name { get; set; }

                   public string AadhaarCardNo { get; set; }
                   public Boolean ShouldSerializeAadhaarCardNo()
                    {
                        return String.IsNullOrEmpty(AadhaarCardNo) ? false : true;
                    }

                    public string AadhaarEnrolmentId { get; set; }
                    public Boolean ShouldSerializeAadhaarEnrolmentId()
                    {
                        return String.IsNullOrEmpty(AadhaarEnrolmentId) ? false : true;
                    }

                   public string AssessmentYear { get; set; }
                   public string PreviouslyFiledForThisAY { get; set; }
                   /// <summary>
                   /// The method name matches PreviouslyFiledForThisAY_139_8A, the property
                   /// declared after it, so that is the property dropped when empty.
                   /// PreviouslyFiledForThisAY above has no matching method and is always written.
                   /// </summary>
                   public Boolean ShouldSerializePreviouslyFiledForThisAY_139_8A()
                   {
                       return String.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A) ? false : true;
                   }
                   public string PreviouslyFiledForThisAY_139_8A { get; set; }
                   /// <summary>
                   /// Applicable_139_8AJson is declared in ITRJson rather than here; only the
                   /// reference matters, and a null reference omits the key.
                   /// </summary>
                   [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                   public Applicable_139_8AJson Applicable_139_8A { get; set; }
                   public string LaidOutIn_139_8A { get; set; }
                   public string ITRFormUpdatingInc { get; set; }
                   [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                   public UpdatingIncJson UpdatingInc { get; set; }
                   public string UpdatedReturnDuringPeriod { get; set; }
                   [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                   public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                   /// <summary>
                   /// Holds the reasons list, notice date and DIN. The list has no attribute, so a
                   /// null list is written as null; DateofNotice and DIN are omitted when empty.
                   /// </summary>
                   public class UpdatingIncJson
                   {
                       public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                       /// <summary>
                       /// Each element wraps one reason string, so the list serializes as an array
                       /// of objects rather than of plain strings.
                       /// </summary>
                       public class ReasonsForUpdatingIncDtlsJson
                       {
                           public string ReasonsForUpdatingIncome { get; set; }
                       }
                       public string DateofNotice { get; set; }
                       public Boolean ShouldSerializeDateofNotice()
                       {
                           return String.IsNullOrEmpty(DateofNotice) ? false : true;
                       }
                       public string DIN { get; set; }
                        public Boolean ShouldSerializeDIN()
                        {
                            return String.IsNullOrEmpty(DIN) ? false : true;
                        }
                   }
                   /// <summary>
                   /// UnabsorbedDepreciation is always written. The UDYear wrapper and the list
                   /// inside it are each dropped only when null.
                   /// </summary>
                   public class RetrntoRedCarriedFLJson
                   {
                       public string UnabsorbedDepreciation { get; set; }
                       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                       public UDYearJson UDYear { get; set; }
                       public class UDYearJson
                       {
                           [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                           public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                           public class UnabsorbedDepreciationYearDtlsJson
                           {
                               public string UnabsorbedDepreciationYear { get; set; }

                               public string ReturnFiledEffectFlg { get; set; }
                               /// <summary>
                               /// Within each year entry only ReturnFiledEffectFlg is optional.
                               /// UnabsorbedDepreciationYear and ReturnType are written even when
                               /// null.
                               /// </summary>
                               public Boolean ShouldSerializeReturnFiledEffectFlg()
                               {
                                   return String.IsNullOrEmpty(ReturnFiledEffectFlg) ? false : true;
                               }
                               public string ReturnType { get; set; }
                           }
                       }
                   }

            }
            /// <summary>
            /// Referenced from PartA_139_8AJson. ITRForm is dropped when null or empty;
            /// AcknowledgementNo and OrigRetFiledDate are always written.
            /// </summary>
            public class Applicable_139_8AJson
            {
                public string ITRForm { get; set; }
                public Boolean ShouldSerializeITRForm()
                {
                    return String.IsNullOrEmpty(ITRForm) ? false : true;
                }
                public string AcknowledgementNo { get; set; }
                public string OrigRetFiledDate { get; set; }
            }
        }
        /// <summary>
        /// First of the classes nested directly in the outermost class rather than in ITRJson. They
        /// serialize the same way, since they are reached only through properties. Name, capacity,
        /// address and PAN are always written; the Aadhaar only when filled.
        /// </summary>
        public class AssesseeRepJson
        {
            public string RepName { get; set; }
            public string RepCapacity { get; set; }
            public string RepAddress { get; set; }
            public string RepPAN { get; set; }
            public string RepAadhaar { get; set; }
            public Boolean ShouldSerializeRepAadhaar()
            {
                return String.IsNullOrEmpty(RepAadhaar) ? false : true;
            }
        }
        /// <summary>
        /// Income heads and deductions as flat long figures plus optional detail objects. Nothing
        /// here adds the parts together. GrossSalary, NetSalary, IncomeFromSal, TotalIncomeOfHP,
        /// GrossTotIncome and TotalIncome are stored exactly as the caller sets them.
        /// </summary>
        public class IncomedeductionsJson
        {
            // Start Income from Salary

            public long IncomeFromBusinessProf { get; set; }

            /// <summary>
            /// None of the salary figures has a ShouldSerialize method, so each is written even
            /// when 0.
            /// </summary>
            public long GrossSalary { get; set; }
            public long Salary { get; set; }
            public long PerquisitesValue { get; set; }
            public long ProfitsInSalary { get; set; }
            // Start Clause (iii) to Explanation 4 - Amount of Income chargeable to tax under section 89A (9B)
            public long IncomeNotified89A { get; set; }
            /// <summary>
            /// Per-country breakdown, omitted when null. Its entries are not summed or checked
            /// against IncomeNotified89A.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
            // End Clause (iii) to Explanation 4 - Amount of Income chargeable to tax under section 89A (9B)
            public long IncomeNotifiedOther89A { get; set; }

            /// <summary>
            /// Dropped when null. TotalAllwncExemptUs10 is a stored figure and is not derived from
            /// the detail list.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Allwncexemptus10Json AllwncExemptUs10 { get; set; }
            public class Allwncexemptus10Json
            {
                public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                public class AllwncExemptUs10DtlsJson
                {
                    public string SalNatureDesc { get; set; }
                    public string SalOthNatOfInc { get; set; }
                    /// <summary>
                    /// Written only when SalNatureDesc is exactly OTH. Trace: OTH with text writes
                    /// the text. Any other nature code drops SalOthNatOfInc even if it was set. OTH
                    /// with null text writes null.
                    /// </summary>
                    public Boolean ShouldSerializeSalOthNatOfInc()
                    {
                        return SalNatureDesc == "OTH" ? true : false;
                    }
                    public long SalOthAmount { get; set; }
                }
                public long TotalAllwncExemptUs10 { get; set; }
            }
            /// <summary>
            /// The section 16 fields and IncomeFromSal are independent stored values. For example,
            /// NetSalary minus DeductionUs16 is never checked against IncomeFromSal.
            /// </summary>
            public long Increliefus89A { get; set; }
            public long NetSalary { get; set; }
            public long DeductionUs16 { get; set; }
            public long DeductionUs16ia { get; set; }
            public long EntertainmntalwncUs16ii { get; set; }
            public long ProfessionalTaxUs16iii { get; set; }
            public long IncomeFromSal { get; set; }
            // End income from Salary
            // Start Income from House Property   
            public string TypeOfHP { get; set; }
            /// <summary>
            /// TypeOfHP is written when it is non-empty, or when GrossRentReceived or
            /// InterestPayable is non-zero even if the type is empty. Trace: a null type with rent
            /// 120000 returns true and the null is written. A null type with both amounts 0 drops
            /// the key.
            /// </summary>
            public Boolean ShouldSerializeTypeOfHP()
            {
                if (!String.IsNullOrEmpty(TypeOfHP)) return true;
                else if (GrossRentReceived != 0 || InterestPayable != 0) return true;
                else return false;
            }
            /// <summary>
            /// The house property amounts themselves have no conditions and are written even when
            /// 0.
            /// </summary>
            public long GrossRentReceived { get; set; }
            public long TaxPaidlocalAuth { get; set; }
            public long AnnualValue { get; set; }
            public long AnnualValue30Percent { get; set; }
            public long InterestPayable { get; set; }
            public long ArrearsUnrealizedRentRcvd { get; set; }
            public long TotalIncomeOfHP { get; set; }
            // End Income from House Property
            // Start Income from Other Sources            
            public long IncomeOthSrc { get; set; }

            /// <summary>
            /// Other-sources detail, omitted when null. IncomeOthSrc just above is always written
            /// and is not derived from it.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public OthersincJson OthersInc { get; set; }
            public class OthersincJson
            {
                public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }

                // Start Dividend and Clause (iii) to Explanation 4 - Income
                public class OthersIncDtlsOthSrctype
                {
                    /// <summary>
                    /// OthSrcNatureDesc decides whether the free-text OthSrcOthNatOfInc appears.
                    /// OthSrcOthAmount is always written.
                    /// </summary>
                    public string OthSrcNatureDesc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NOT89AJson> NOT89A { get; set; }
                    public class NOT89AJson
                    {
                        public string NOT89ACountrycode { get; set; }
                        public long NOT89AAmount { get; set; }
                    }
                    public string OthSrcOthNatOfInc { get; set; }
                    public Boolean ShouldSerializeOthSrcOthNatOfInc()
                    {
                        // Same exact, case-sensitive OTH test as the exempt allowances, so oth, or
                        // OTH with surrounding spaces, drops the text.
                        return OthSrcNatureDesc == "OTH" ? true : false;
                    }
                    public long OthSrcOthAmount { get; set; }
                    // Start Dividend
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncJson DividendInc { get; set; }
                    /// <summary>
                    /// Dividend amounts split into five date buckets. The wrapper and the DateRange
                    /// inside it are each dropped when null. Once DateRange is present, all five
                    /// buckets are written, zeros included.
                    /// </summary>
                    public class DividendIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DaterangeJSon DateRange { get; set; }
                        public class DaterangeJSon
                        {
                            public long Upto15Of6 { get; set; }
                            public long Upto15Of9 { get; set; }
                            public long Up16Of9To15Of12 { get; set; }
                            public long Up16Of12To15Of3 { get; set; }
                            public long Up16Of3To31Of3 { get; set; }
                        }
                    }
                    // End Dividend

                    // Start Clause (iii) to Explanation 4 - Income - Income 
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NOT89AIncJson NOT89AInc { get; set; }
                    /// <summary>
                    /// Uses the same five bucket names as DividendIncJson, but in a separate
                    /// DaterangeJSon class whose fields are int. Each bucket here holds at most
                    /// 2,147,483,647, while the dividend buckets take long values.
                    /// </summary>
                    public class NOT89AIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                    // End Clause (iii) to Explanation 4 - Income - Income   
                }
            }

            /// <summary>
            /// DeductionUs57iia is always written, zero included.
            /// </summary>
            public long DeductionUs57iia { get; set; }
            // End Income from Other Sources

            public int Increliefus89AOS { get; set; }
            public long GrossTotIncome { get; set; }

            /// <summary>
            /// No attribute, so an unset deduction block is written as null. This block and
            /// DeductUndChapVIA are separate objects that the caller fills independently.
            /// </summary>
            public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
            // Start Deductions UnderChapter VIA
            public class UsrdeductundchapviaJson
            {
                public long Section80C { get; set; }
                public long Section80CCC { get; set; }
                public long Section80CCDEmployeeOrSE { get; set; }
                public long Section80CCD1B { get; set; }
                public long Section80CCDEmployer { get; set; }
                public long Section80D { get; set; }
                /// <summary>
                /// The three type strings are the only members of this block that can drop out, and
                /// only when null. Every section amount is written even at 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Section80DDUsrType { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Section80UUsrType { get; set; }
                public long Section80U { get; set; }
                public long Section80TTA { get; set; }
                public long Section80TTB { get; set; }
                /// <summary>
                /// TotalChapVIADeductions is a stored figure; nothing sums the section fields into
                /// it.
                /// </summary>
                public long TotalChapVIADeductions { get; set; }
            }
            // End Deductions UnderChapter VIA

            public DeductundchapviaJson DeductUndChapVIA { get; set; }
            /// <summary>
            /// Carries the same long section amounts as UsrdeductundchapviaJson but none of the
            /// type strings. As a separate instance its values may differ from that block, and
            /// nothing here reconciles them.
            /// </summary>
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
                public long Section80EEB { get; set; }
                public long Section80G { get; set; }
                public long Section80GG { get; set; }
                public long Section80GGC { get; set; }
                public long Section80U { get; set; }
                public long Section80TTA { get; set; }
                public long Section80TTB { get; set; }
                public long TotalChapVIADeductions { get; set; }
            }
            public long TotalIncome { get; set; }
        }
        /// <summary>
        /// Tax computation figures, all long and always written. None of the steps is derived here;
        /// for example, NetTaxLiability is not checked against GrossTaxLiability minus Section89.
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
            /// IntrstPay has no attribute, so an unset interest block appears as null. Once it is
            /// assigned, its four amounts are always written.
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
        /// <summary>
        /// TotalTaxesPaid and BalTaxPayable are stored values and are not computed from the four
        /// payment amounts.
        /// </summary>
        public class TaxpaidJson
        {
            public TaxespaidJson TaxesPaid { get; set; }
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
        /// <summary>
        /// BankAccountDtls and AddtnlBankDetails have no attributes, so unset values serialize as
        /// null.
        /// </summary>
        public class RefundJson
        {
            public long RefundDue { get; set; }
            public BankaccountdtlsJson BankAccountDtls { get; set; }
            public class BankaccountdtlsJson
            {
                public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }
                public class AddtnlbankdetailJson
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    /// <summary>
                    /// UseForRefund is a free string on each account; nothing limits how many
                    /// accounts carry the same value.
                    /// </summary>
                    public string UseForRefund { get; set; }
                }
            }
        }
        /// <summary>
        /// Figures for the PartB-ATI key. Every long member is always written; only the two payment
        /// schedules can be left out, when null.
        /// </summary>
        public class PartB_ATIJson
        {
            public HeadOfIncJson HeadOfInc { get; set; }
            public long LatestTotInc { get; set; }
            public long UpdatedTotInc { get; set; }
            public long AmtPayable { get; set; }
            public long AmtRefundable { get; set; }
            public long LastAmtPayable { get; set; }
            public long Refund { get; set; }
            public long TotRefund { get; set; }
            public long FeeIncUS234F { get; set; }
            public long RegAssessementTAX { get; set; }
            public long AggrLiabilityRefund { get; set; }
            public long AggrLiabilityNoRefund { get; set; }
            public long AddtnlIncTax { get; set; }
            public long NetPayable { get; set; }
            public long TaxUS140B { get; set; }
            public long TaxDue10_11 { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIT1Json ScheduleIT1 { get; set; }
            /// <summary>
            /// ScheduleIT1Json and ScheduleIT2Json have identical shapes but remain distinct types.
            /// Both hold their payments through a wrapper and reuse ITTaxPaymentsJson for the
            /// entries.
            /// </summary>
            public class ScheduleIT1Json
            {
                public TaxPayment1Json TaxPayment1 { get; set; }
                public class TaxPayment1Json
                {
                    public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                }
                /// <summary>
                /// Total is stored as given, not summed from the ITTaxPayments amounts.
                /// </summary>
                public long Total { get; set; }
            }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIT2Json ScheduleIT2 { get; set; }
            public class ScheduleIT2Json
            {
                public TaxPayment2Json TaxPayment2 { get; set; }
                public class TaxPayment2Json
                {
                    public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                }
                public long Total { get; set; }
            }
            /// <summary>
            /// Payment row shared by both schedules. Unlike TaxpaymentsJSon in ScheduleIT, it adds
            /// slno and has no optional PaymentType; DateDep stays a plain string.
            /// </summary>
            public class ITTaxPaymentsJson
            {
                public long slno { get; set; }
                public string BSRCode { get; set; }
                public string DateDep { get; set; }
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }
            /// <summary>
            /// Per-head figures. Total is stored by the caller rather than computed from the five
            /// heads.
            /// </summary>
            public class HeadOfIncJson
            {
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
                public long IncomeFromBP { get; set; }
                public long IncomeFromCG { get; set; }
                public long IncomeFromOS { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Declared after the nested types but still a member of PartB_ATIJson, written with
            /// the other figures.
            /// </summary>
            public long ReleifUS89 { get; set; }
        }
        /// <summary>
        /// Four donation categories, each dropped when null and each with its own donee list and
        /// total field names. They are followed by overall totals that are always written.
        /// </summary>
        public class Schedule80gJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Don100percentJson Don100Percent { get; set; }
            public class Don100percentJson
            {
                /// <summary>
                /// The donee list has no attribute, so within a present category a null list is
                /// written as null.
                /// </summary>
                public List<DoneewithpanJson> DoneeWithPan { get; set; }
                public long TotDon100PercentCash { get; set; }
                public long TotDon100PercentOtherMode { get; set; }
                public long TotDon100Percent { get; set; }
                public long TotEligibleDon100Percent { get; set; }

            }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
            public class Don50percentnoapprreqdJson
            {
                public List<DoneewithpanJson> DoneeWithPan { get; set; }
                public long TotDon50PercentNoApprReqdCash { get; set; }
                public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                public long TotDon50PercentNoApprReqd { get; set; }
                public long TotEligibleDon50Percent { get; set; }

            }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
            public class Don100percentapprreqdJson
            {
                public List<DoneewithpanJson> DoneeWithPan { get; set; }
                public long TotDon100PercentApprReqdCash { get; set; }
                public long TotDon100PercentApprReqdOtherMode { get; set; }
                public long TotDon100PercentApprReqd { get; set; }
                public long TotEligibleDon100PercentApprReqd { get; set; }


            }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
            /// The overall totals are stored figures; nothing adds the four category totals into
            /// them.
            /// </summary>
            public long TotalDonationsUs80GCash { get; set; }
            public long TotalDonationsUs80GOtherMode { get; set; }
            public long TotalDonationsUs80G { get; set; }
            public long TotalEligibleDonationsUs80G { get; set; }
            /// <summary>
            /// Donee row reused by all four categories. DonationAmt is not checked against
            /// DonationAmtCash plus DonationAmtOtherMode.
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
        }
        /// <summary>
        /// Shared donee address. PinCode has no ShouldSerialize method here, so, unlike the
        /// personal address, a value of 0 is written.
        /// </summary>
        public class AddressdetailJson
        {
            public string AddrDetail { get; set; }
            public string CityOrTownOrDistrict { get; set; }
            public string StateCode { get; set; }
            public long PinCode { get; set; }
        }
        /// <summary>
        /// Holds a single block. The wrapper is dropped from ITR4 when null, but the inner block
        /// has no attribute and is written as null when unset.
        /// </summary>
        public class Schedule80dJson
        {

            public Sec80dselffamsrctznhealthJson Sec80DSelfFamSrCtznHealth { get; set; }
            public class Sec80dselffamsrctznhealthJson
            {
                /// <summary>
                /// SeniorCitizenFlag and ParentsSeniorCitizenFlag are plain strings and do not hide
                /// the regular or senior-citizen amounts; every amount is written even when 0.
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
                /// <summary>
                /// EligibleAmountOfDedn is stored as given, not derived from the amounts above.
                /// </summary>
                public long EligibleAmountOfDedn { get; set; }
            }
        }
        /// <summary>
        /// Exempt income details. The OthersInc wrapper is dropped when null.
        /// </summary>
        public class TaxexmpintincdtlsJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public OthersIncJson OthersInc { get; set; }
            public class OthersIncJson
            {
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// Here OthNatOfInc is written whenever it is non-empty, whatever NatureDesc
                    /// holds. This differs from the OTH checks used for salary and other-sources
                    /// rows.
                    /// </summary>
                    public Boolean ShouldSerializeOthNatOfInc()
                    {
                        return String.IsNullOrEmpty(OthNatOfInc) ? false : true;
                    }
                    public long OthAmount { get; set; }
                }
                public long OthersTotalTaxExe { get; set; }
            }
        }
        /// <summary>
        /// The declaration and the capacity and place strings are always written. Declaration has
        /// no attribute, so an unset value is written as null.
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
        /// Reached through a property that is dropped when null. Inside, all three values are
        /// always written.
        /// </summary>
        public class TaxReturnPreparerJson
        {
            public string IdentificationNoOfTRP { get; set; }
            public string NameOfTRP { get; set; }
            public long ReImbFrmGov { get; set; }
        }
        // Schedule BP
        public class SchedulebpJson
        {
            // Start Nature of Business
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Natofbus44adJson> NatOfBus44AD { get; set; }
            /// <summary>
            /// The 44AD, 44ADA and 44AE nature-of-business lists share the same three fields but
            /// are separate types. Each list is dropped when null, while the presumptive income
            /// objects after them have no attribute.
            /// </summary>
            public class Natofbus44adJson
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }

            }
            // End Nature of Business   44AD

            //Start Presumptive Income 44AD - Income under section 44AD(4) <= 44AD(1)(2)
            public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }
            /// <summary>
            /// Keys keep the Persumptive spelling used in the property names.
            /// PersumptiveInc44AD6Per, PersumptiveInc44AD8Per and the total are stored as given;
            /// nothing here applies a rate to GrsTrnOverBank or GrsTrnOverAnyOthMode.
            /// </summary>
            public class Persumptiveinc44adJson
            {
                public long GrsTrnOverBank { get; set; }
                public long GrsTrnOverAnyOthMode { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                public long PersumptiveInc44AD8Per { get; set; }
                public long TotPersumptiveInc44AD { get; set; }
            }
            //End Presumptive Income 44AD - Income under section 44AD(4) <= 44AD(1)(2)

            // Start Nature of Business 44ADA
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }
            public class Natofbus44adaJson
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }

            }
            // End Nature of Business 44ADA

            // Start Presumptive Income 44ADA - Income under section 44ADA(3) <44ADA(1)
            public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
            /// <summary>
            /// Gross receipts and total presumptive income, both stored as given.
            /// </summary>
            public class PersumptiveInc44ADAJson
            {
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
            }
            // End Presumptive Income 44ADA - Income under section 44ADA(3) <44ADA(1)

            // Nature Of Business 44AE
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
            public class Natofbus44aeJson
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }

            }
            // End Nature of Business 44AE
            // Start Goods Vehicle Info 44AE
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
            /// <summary>
            /// Vehicle rows, dropped only when the whole list is null. TonnageCapacity and
            /// HoldingPeriod are plain longs with no range checks.
            /// </summary>
            public class Goodsdtlsus44aeJson
            {
                public string RegNumberGoodsCarriage { get; set; }
                public string OwnedLeasedHiredFlag { get; set; }
                public long TonnageCapacity { get; set; }
                public long HoldingPeriod { get; set; }
                public long PresumptiveIncome { get; set; }

            }
            // End Goods Vehicle Info 44AE
            // Start Presumptive Income 44AE
            public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }

            /// <summary>
            /// TotalPersumptiveInc and IncChargeableUnderBus are not derived from TotPersumInc44AE
            /// or SalInterestByFirm.
            /// </summary>
            public class Persumptiveinc44aeJson
            {
                public long TotPersumInc44AE { get; set; }
                public long SalInterestByFirm { get; set; }
                public long TotalPersumptiveInc { get; set; }
                public long IncChargeableUnderBus { get; set; }
            }
            // End Presumptive Income 44AE  
            // Start Gross Receipts for GST
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
            /// <summary>
            /// GSTIN rows, dropped when the list is null. TotalTurnoverGrsRcptGSTIN below is always
            /// written and is not summed from them.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJson
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            // End Gross Receipts for GST

            public long TotalTurnoverGrsRcptGSTIN { get; set; }

            // Start Financial Particulars of Business
            public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }

            /// <summary>
            /// Balance-sheet figures, all long and always written. TotCapLiabilities and
            /// TotalAssets are stored totals, and nothing checks that they agree.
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
            // End Financial Particulars of Business

        }
        /// <summary>
        /// The payment list has no attribute, so within an assigned ScheduleIT a null list is
        /// written as null.
        /// </summary>
        public class ScheduleitJson
        {
            public List<TaxpaymentsJSon> TaxPayment { get; set; }
            public class TaxpaymentsJSon
            {
                public string PaymentType { get; set; }
                /// <summary>
                /// PaymentType is omitted when null or empty; BSRCode, DateDep, SrlNoOfChaln and
                /// Amt are always written.
                /// </summary>
                public Boolean ShouldSerializePaymentType()
                {
                    return String.IsNullOrEmpty(PaymentType) ? false : true;
                }
                public string BSRCode { get; set; }
                public string DateDep { get; set; }
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }
            public long TotalTaxPayments { get; set; }
        }
        /// <summary>
        /// Detail shared by TCS rows and salary TDS rows. Both strings are always written.
        /// </summary>
        public class EmployerOrDeductorOrCollectDetlJson
        {
            public string TAN { get; set; }
            public string EmployerOrDeductorOrCollecterName { get; set; }
        }
        /// <summary>
        /// TCS rows and their total, TotalSchTCS, which is stored as given.
        /// </summary>
        public class ScheduletcsJson
        {
            public List<TCSJson> TCS { get; set; }
            public class TCSJson
            {
                public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                public long Amtfrom26AS { get; set; }
                public long TotalTCS { get; set; }
                public long AmtTCSClaimedThisYear { get; set; }
            }
            public long TotalSchTCS { get; set; }
        }

        /// <summary>
        /// Salary TDS rows plus TotalTDSonSalaries, a stored total.
        /// </summary>
        public class TdsonsalariesJson
        {
            public List<TDSonSalaryJson> TDSonSalary { get; set; }
            public class TDSonSalaryJson
            {
                public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                public long IncChrgSal { get; set; }
                public long TotalTDSSal { get; set; }
            }
            public long TotalTDSonSalaries { get; set; }

        }

        /// <summary>
        /// TDS rows other than salary. DeductedYr and BroughtFwdTDSAmt drop out when empty or 0;
        /// the other amounts and HeadOfIncome are always written.
        /// </summary>
        public class TdsonoththansalsJson
        {
            public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
            public class TDSonOthThanSalDtlsJson
            {
                public string TANOfDeductor { get; set; }
                public string DeductedYr { get; set; }
                public Boolean ShouldSerializeDeductedYr()
                {
                    return String.IsNullOrEmpty(DeductedYr) ? false : true;
                }
                public long BroughtFwdTDSAmt { get; set; }
                /// <summary>
                /// Trace: a brought-forward amount of 0 omits the key, and any non-zero amount
                /// writes it.
                /// </summary>
                public Boolean ShouldSerializeBroughtFwdTDSAmt()
                {
                    return BroughtFwdTDSAmt == 0 ? false : true;
                }
                public long TDSDeducted { get; set; }
                public long TDSClaimed { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long TDSCreditCarriedFwd { get; set; }
            }
            public long TotalTDSonOthThanSals { get; set; }
        }
        /// <summary>
        /// Same row shape as the previous schedule, with PANofTenant and AadhaarofTenant in place
        /// of TANOfDeductor. The tenant Aadhaar is omitted when empty; the PAN is always written.
        /// </summary>
        public class Scheduletds3dtlsJson
        {
            public List<TDS3DetailsJson> TDS3Details { get; set; }
            public class TDS3DetailsJson
            {
                public string PANofTenant { get; set; }
                public string AadhaarofTenant { get; set; }
                public Boolean ShouldSerializeAadhaarofTenant()
                {
                    return String.IsNullOrEmpty(AadhaarofTenant) ? false : true;
                }


                public string DeductedYr { get; set; }
                public Boolean ShouldSerializeDeductedYr()
                {
                    return String.IsNullOrEmpty(DeductedYr) ? false : true;
                }
                public long BroughtFwdTDSAmt { get; set; }
                public Boolean ShouldSerializeBroughtFwdTDSAmt()
                {
                    return BroughtFwdTDSAmt == 0 ? false : true;
                }
                public long TDSDeducted { get; set; }
                public long TDSClaimed { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long TDSCreditCarriedFwd { get; set; }
            }
            /// <summary>
            /// Stored total, not summed from the TDS3Details rows.
            /// </summary>
            public long TotalTDS3Details { get; set; }

        }
    }
}
