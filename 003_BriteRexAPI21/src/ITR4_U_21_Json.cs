/*
 * Maps a nested JSON document to C# objects and back with Json.NET. Its root key is ITR, which
 * holds one ITR4 object whose properties are the document's sections. Each property becomes a JSON
 * key of the same name unless a JsonProperty attribute renames it. Two mechanisms decide which
 * keys are written. NullValueHandling.Ignore drops null objects, lists and strings.
 * ShouldSerialize methods, which Json.NET finds by name, drop empty strings, zero numbers, or
 * fields gated by a sibling flag. Some classes are shared between sections so their JSON shape
 * repeats, and two properties start with values that reach the output unless replaced.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the model: serializing an instance writes an object with the single key ITR, and
    /// deserializing reads that key back into ITR. All other classes are nested inside ITRJson, so
    /// outside code refers to them as ITR4_U_21_Json.ITRJson followed by the class name.
    /// </summary>
    public class ITR4_U_21_Json
    {
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Holds the ITR4 object and also serves as the container for every section class below.
        /// Those classes are plain data holders with no constructors or validation, so every value,
        /// total included, is whatever the calling code assigns.
        /// </summary>
        public class ITRJson
        {

            public ITR4Json ITR4 { get; set; }
            /// <summary>
            /// Each property here is one top-level section of the ITR4 object. Sections marked with
            /// NullValueHandling.Ignore disappear from the output when left null. Unmarked sections
            /// are written as null under Json.NET's default settings.
            /// </summary>
            public class ITR4Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR4JSON Form_ITR4 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                /// <summary>
                /// When PartA_139_8A is null the whole key is left out rather than written as null.
                /// Deserializing a document without it leaves the property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// This section has no NullValueHandling attribute, so leaving it unset produces
                /// "IncomeDeductions": null under Json.NET's defaults instead of dropping the key.
                /// The same holds for TaxComputation, TaxPaid, Refund, Verification and ScheduleBP.
                /// </summary>
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# identifier cannot hold, so the
                /// attribute maps the key PartB-ATI onto PartB_ATI in both directions. Renaming the
                /// property keeps the key unchanged; changing the attribute string changes the key.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
                public VerificationJson Verification { get; set; }
                /// <summary>
                /// Omitted when null, so documents without this block simply leave the property
                /// unset. ReImbFrmGov inside it is an int and is written even when zero.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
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
            /// Six string properties, all written on every serialization, so an unset one appears
            /// as a JSON null. Only IntermediaryCity starts non-null.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// Set by the property initializer, so every new CreationinfoJson writes "Delhi"
                /// unless a caller assigns another value. Deserializing a document that lacks this
                /// key also leaves it at "Delhi" rather than null.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                public string FormVer { get; set; }
                public string SchemaVer { get; set; }
                public string AssessmentYear { get; set; }
                public string Description { get; set; }

            }
            public class PersonalinfoJson
            {
                public AssesseenameJSON AssesseeName { get; set; }
                /// <summary>
                /// FirstName, MiddleName and SurNameOrOrgName have no conditions, so a missing
                /// middle name is written as "MiddleName": null rather than dropped.
                /// </summary>
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }

                    public string MiddleName { get; set; }

                    public string SurNameOrOrgName { get; set; }
                }

                public AddressJSON Address { get; set; }
                /// <summary>
                /// Mixes fields that are always written with optional ones. Each optional field is
                /// hidden by a ShouldSerialize method whose name must be ShouldSerialize plus the
                /// exact property name. Only that name links the method to its property, so
                /// renaming either one silently stops the check.
                /// </summary>
                public class AddressJSON
                {
                    /// <summary>
                    /// Returns false for both null and "", so Json.NET leaves ResidenceNo out in
                    /// either case; any other text, even a single space, is written. ResidenceName
                    /// below follows the same rule.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (String.IsNullOrEmpty(ResidenceNo))
                            return false;
                        else
                            return true;
                    }
                    public string ResidenceNo { get; set; }

                    public bool ShouldSerializeResidenceName()
                    {
                        if (String.IsNullOrEmpty(ResidenceName))
                            return false;
                        else
                            return true;
                    }

                    public string ResidenceName { get; set; }
                    public string RoadOrStreet { get; set; }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    /// <summary>
                    /// Although placed before StateCode, this method controls CountryCode, because
                    /// only the name ties a method to a property. StateCode has no such method and
                    /// is always written, null included.
                    /// </summary>
                    public bool ShouldSerializeCountryCode()
                    {
                        if (String.IsNullOrEmpty(CountryCode))
                            return false;
                        else
                            return true;
                    }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// An int cannot be null, so zero stands for no PIN code here. A PinCode of 0
                    /// is omitted, while any other value, for example 123456, is written as a JSON
                    /// number.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public int PinCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// A null Phone object is left out entirely. Once present, its STDcode is
                    /// always written, as 0 if never set.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }
                    public class PhoneJson
                    {
                        public int STDcode { get; set; }

                        /// <summary>
                        /// Only the exact empty string hides PhoneNo. A null PhoneNo is not equal
                        /// to "", so it is still written, as a JSON null.
                        /// </summary>
                        public bool ShouldSerializePhoneNo()
                        {
                            if (PhoneNo == "")
                                return false;
                            else
                                return true;
                        }

                        public string PhoneNo { get; set; }
                    }
                    /// <summary>
                    /// CountryCodeMobile and MobileNo have no conditions and default to 0. MobileNo
                    /// is a long, so numbers past int's limit of 2,147,483,647 fit in it.
                    /// </summary>
                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }

                    /// <summary>
                    /// Checked independently of MobileNoSec, so a nonzero CountryCodeMobileNoSec is
                    /// written even when MobileNoSec is 0 and omitted, and the reverse also holds.
                    /// </summary>
                    public bool ShouldSerializeCountryCodeMobileNoSec()
                    {
                        if (CountryCodeMobileNoSec == 0)
                            return false;
                        else
                            return true;
                    }
                    public int CountryCodeMobileNoSec { get; set; }
                    public bool ShouldSerializeMobileNoSec()
                    {
                        if (MobileNoSec == 0)
                            return false;
                        else
                            return true;
                    }
                    public long MobileNoSec { get; set; }
                    public string EmailAddress { get; set; }

                    /// <summary>
                    /// This method already covers null and "". The NullValueHandling attribute on
                    /// EmailAddressSec also affects reading, where a JSON null leaves the property
                    /// unchanged instead of assigning null.
                    /// </summary>
                    public bool ShouldSerializeEmailAddressSec()
                    {
                        if (String.IsNullOrEmpty(EmailAddressSec))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmailAddressSec { get; set; }
                }
                /// <summary>
                /// PAN, DOB, EmployerCategory and Status are stored as given strings with no format
                /// checks. Each one is always written.
                /// </summary>
                public string PAN { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string Status { get; set; }

                /// <summary>
                /// AadhaarCardNo and AadhaarEnrolmentId each have their own check, so either, both
                /// or neither may appear in the output depending on which one is non-empty.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (String.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarCardNo { get; set; }

                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (String.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
            }
            /// <summary>
            /// Holds several groups of conditional keys. The largest group is six properties gated
            /// by SeventhProvisio139, whose methods read sibling properties. Their result therefore
            /// depends on the values of other properties at the moment of serialization, not on the
            /// order in which they were set.
            /// </summary>
            public class FilingstatusJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                /// <summary>
                /// ReturnFileSec is an int written unconditionally, 0 if unset. NewTaxRegime is a
                /// string written even when null.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                /// <summary>
                /// Form10IEDate and Form10IEAckNo (next method) are checked separately. Setting
                /// only the date, for example, writes the date and omits the acknowledgement number
                /// while it is 0.
                /// </summary>
                public bool ShouldSerializeForm10IEDate()
                {
                    if (String.IsNullOrEmpty(Form10IEDate))
                        return false;
                    else
                        return true;
                }
                public string Form10IEDate { get; set; }
                public bool ShouldSerializeForm10IEAckNo()
                {
                    if (Form10IEAckNo == 0)
                        return false;
                    else
                        return true;
                }
                public long Form10IEAckNo { get; set; }
                /// <summary>
                /// Acts as the switch for the next six properties. When it equals exactly "N", all
                /// three flags and all three amounts below are omitted. Any other value, including
                /// null or lowercase "n", lets each of them through to its own test.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                /// <summary>
                /// With the switch anything but "N", this flag is written even when it is null, in
                /// which case it appears as a JSON null.
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// With the switch not "N", the amount is written when it is positive or when its
                /// flag is "Y". Traced: switch "Y", amount 0, flag "Y" gives a written 0. Switch
                /// "Y", amount 250000, flag "N" gives a written amount. Switch "Y", amount 0, flag
                /// "N" omits it. This is the only amount of the three that a positive value alone
                /// can bring into the output.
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
                public long AmtSeventhProvisio139i { get; set; }


                /// <summary>
                /// Same switch rule as the flag above: omitted only when SeventhProvisio139 is "N",
                /// otherwise written even if null.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Depends only on the flag, not on the amount. For example, switch "Y", flag "N",
                /// amount 300000 omits the amount, so that value never reaches the JSON.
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
                public long AmtSeventhProvisio139ii { get; set; }

                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Follows the same pattern as the method for AmtSeventhProvisio139ii, but keyed on
                /// IncrExpAggAmt1LkElctrctyPrYrFlg. A flag of "Y" writes the amount even when it is
                /// 0.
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
                public long AmtSeventhProvisio139iii { get; set; }

                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec each carry an
                /// independent emptiness check. No method ties them to one another or to
                /// ReturnFileSec.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    if (String.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }
                public string ReceiptNo { get; set; }

                public bool ShouldSerializeNoticeNo()
                {
                    if (String.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }
                public string NoticeNo { get; set; }

                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (String.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                public string OrigRetFiledDate { get; set; }

                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (String.IsNullOrEmpty(NoticeDateUnderSec))
                        return false;
                    else
                        return true;
                }
                public string NoticeDateUnderSec { get; set; }
                /// <summary>
                /// The property name is the JSON key, and no JsonProperty attribute separates the
                /// two. Its spelling must therefore stay exactly as the key in documents being read
                /// or written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }
            }
            /// <summary>
            /// Carries identity fields, previous-filing details and several optional nested blocks.
            /// Each nested block is dropped when null, and each list inside one is dropped only
            /// when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }
                public string Name { get; set; }

                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (String.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (String.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                /// <summary>
                /// The method name ends in _139_8A, so it governs PreviouslyFiledForThisAY_139_8A.
                /// The similarly named PreviouslyFiledForThisAY has no method and is always
                /// written.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (String.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                public class Applicable_139_8AJson
                {
                    /// <summary>
                    /// Only ITRForm is conditional. AcknowledgementNo and OrigRetFiledDate are
                    /// written whenever an Applicable_139_8A object exists, even if they are null.
                    /// </summary>
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    public string ITRForm { get; set; }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// Each reason is wrapped in its own object, so the output is an array of
                    /// objects such as [{"ReasonsForUpdatingIncome": "..."}] rather than an array
                    /// of strings. An unset list is written as null because it has no Ignore
                    /// attribute.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }

                public string UpdatedReturnDuringPeriod { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    public class UDYearJson
                    {
                        /// <summary>
                        /// NullValueHandling.Ignore drops only a null list. An empty list is still
                        /// written as [], so callers wanting the key absent must leave the property
                        /// null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            /// <summary>
                            /// RevisedReturnFile and UpdatedReturnFile (next method) are each
                            /// hidden when null or empty. UnabsorbedDepreciationYear is always
                            /// written.
                            /// </summary>
                            public bool ShouldSerializeRevisedReturnFile()
                            {
                                if (String.IsNullOrEmpty(RevisedReturnFile))
                                    return false;
                                else
                                    return true;
                            }
                            public string RevisedReturnFile { get; set; }
                            public bool ShouldSerializeUpdatedReturnFile()
                            {
                                if (String.IsNullOrEmpty(UpdatedReturnFile))
                                    return false;
                                else
                                    return true;
                            }
                            public string UpdatedReturnFile { get; set; }
                        }
                    }
                }
                /// <summary>
                /// The initializer sets "2021", so every new PartA_139_8AJson writes that value
                /// unless a caller replaces it. A document read without this key also keeps it.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
            }
            /// <summary>
            /// Used only through FilingstatusJson.AssesseeRep. The four Rep fields are always
            /// written, and RepAadhaar is hidden when empty.
            /// </summary>
            public class AssesseeRepJson
            {
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }

                public bool ShouldSerializeRepAadhaar()
                {
                    if (String.IsNullOrEmpty(RepAadhaar))
                        return false;
                    else
                        return true;
                }
                public string RepAadhaar { get; set; }
            }
            /// <summary>
            /// Income and deduction amounts are stored as int, so each lies between -2,147,483,648
            /// and 2,147,483,647 and defaults to 0. A zero amount is still written, since only
            /// TypeOfHP in this class has a ShouldSerialize method.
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
                public class Allwncexemptus10Json
                {
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is written only when SalNatureDesc is exactly "OTH". For
                        /// example, SalNatureDesc "OTH" with text set writes the text; any other
                        /// code, or null, omits the text even if it was filled in. SalOthAmount is
                        /// written in every case.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public string SalOthNatOfInc { get; set; }
                        public int SalOthAmount { get; set; }

                    }
                    /// <summary>
                    /// Nothing here sums the list, so keeping TotalAllwncExemptUs10 consistent with
                    /// the SalOthAmount entries is left to the code that fills these objects.
                    /// </summary>
                    public int TotalAllwncExemptUs10 { get; set; }
                }
                public int NetSalary { get; set; }
                public int DeductionUs16 { get; set; }
                public int DeductionUs16ia { get; set; }
                public int EntertainmntalwncUs16ii { get; set; }
                public int ProfessionalTaxUs16iii { get; set; }
                public int IncomeFromSal { get; set; }

                /// <summary>
                /// TypeOfHP is written when it is non-empty, or when either GrossRentReceived or
                /// InterestPayable is nonzero. Traced: TypeOfHP null, GrossRentReceived 0,
                /// InterestPayable 150000 writes "TypeOfHP": null. All three empty or zero omit the
                /// key. The other house-property amounts are written regardless.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!String.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    else
                        return false;
                }
                public string TypeOfHP { get; set; }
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
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }
                    public class OthersIncDtlsOthSrctype
                    {
                        public string OthSrcNatureDesc { get; set; }

                        /// <summary>
                        /// Uses the same "OTH" rule as salary allowances: OthSrcOthNatOfInc appears
                        /// only when OthSrcNatureDesc is exactly "OTH". OthSrcOthAmount is always
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (OthSrcNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public string OthSrcOthNatOfInc { get; set; }
                        public int OthSrcOthAmount { get; set; }

                        /// <summary>
                        /// DividendInc and its DateRange are each dropped when null. Once a
                        /// DateRange object exists, all five of its amounts are written, zero
                        /// included.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }

                        public class DividendIncJson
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

                    }
                }
                public int DeductionUs57iia { get; set; }
                public int GrossTotIncome { get; set; }
                /// <summary>
                /// UsrDeductUndChapVIA and DeductUndChapVIA below share the same eighteen Section
                /// amounts plus a total, but they are distinct types. Values must be copied field
                /// by field between them, and only this first class carries the three optional
                /// UsrType strings.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public class UsrdeductundchapviaJson
                {
                    public int Section80C { get; set; }
                    public int Section80CCC { get; set; }
                    public int Section80CCDEmployeeOrSE { get; set; }
                    public int Section80CCD1B { get; set; }
                    public int Section80CCDEmployer { get; set; }
                    public int Section80D { get; set; }

                    /// <summary>
                    /// The UsrType strings are dropped only when null. An empty string is not null,
                    /// so it is still written as "".
                    /// </summary>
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
                /// Unlike the class above, this one has no optional members, so all nineteen ints
                /// are always written.
                /// </summary>
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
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

                public int TotalIncome { get; set; }
            }
            /// <summary>
            /// All amounts are plain ints written unconditionally. IntrstPay has no Ignore
            /// attribute, so an unset IntrstPay appears as null, not as an object of zeros.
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
                public IntrstpayJson IntrstPay { get; set; }
                public class IntrstpayJson
                {
                    public int IntrstPayUs234A { get; set; }
                    public int IntrstPayUs234B { get; set; }
                    public int IntrstPayUs234C { get; set; }
                    public int LateFilingFee234F { get; set; }
                }
                public int TotTaxPlusIntrstPay { get; set; }
            }
            /// <summary>
            /// TotalTaxesPaid and BalTaxPayable are stored, not derived from the other fields.
            /// </summary>
            public class TaxpaidJson
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public class TaxespaidJson
                {
                    public int AdvanceTax { get; set; }
                    public int TDS { get; set; }
                    public int TCS { get; set; }
                    public int SelfAssessmentTax { get; set; }
                    public int TotalTaxesPaid { get; set; }
                }
                public int BalTaxPayable { get; set; }
            }
            public class RefundJson
            {
                public int RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    /// <summary>
                    /// A list of bank-account entries, each carrying its own UseForRefund string.
                    /// Nothing here restricts how many entries there are or how many may hold a
                    /// given UseForRefund value.
                    /// </summary>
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
            /// Unlike the other sections, every amount here is Int64, so values past int's
            /// 2,147,483,647 can be held. Only ScheduleIT1 and ScheduleIT2 are optional; every
            /// other member, HeadOfInc included, is always written.
            /// </summary>
            public class PartB_ATIJson
            {
                public HeadOfIncJson HeadOfInc { get; set; }
                public class HeadOfIncJson
                {
                    public Int64 Salaries { get; set; }
                    public Int64 IncomeFromHP { get; set; }
                    public Int64 IncomeFromBP { get; set; }
                    public Int64 IncomeFromCG { get; set; }
                    public Int64 IncomeFromOS { get; set; }
                    public Int64 Total { get; set; }
                }

                public Int64 LatestTotInc { get; set; }
                public Int64 UpdatedTotInc { get; set; }
                public Int64 AmtPayable { get; set; }
                public Int64 AmtRefundable { get; set; }
                public Int64 LastAmtPayable { get; set; }
                public Int64 Refund { get; set; }
                public Int64 TotRefund { get; set; }
                public Int64 FeeIncUS234F { get; set; }
                public Int64 RegAssessementTAX { get; set; }
                public Int64 AggrLiabilityRefund { get; set; }
                public Int64 AggrLiabilityNoRefund { get; set; }
                public Int64 AddtnlIncTax { get; set; }
                public Int64 NetPayable { get; set; }
                public Int64 TaxUS140B { get; set; }

                public Int64 TaxDue10_11 { get; set; }
                /// <summary>
                /// ScheduleIT1 and ScheduleIT2 have separate wrapper classes with different key
                /// names, TaxPayment1 and TaxPayment2. Both lists hold ITTaxPaymentsJson, so a
                /// single payment entry has the same shape in either.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public class TaxPayment1Json
                    {
                        public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                    }
                    public Int64 Total { get; set; }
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
                    public Int64 Total { get; set; }
                }

                /// <summary>
                /// The slno key is written in lowercase because the property is declared that way.
                /// SrlNoOfChaln and Amt are Int64 here, while the same keys in ScheduleitJson use
                /// int.
                /// </summary>
                public class ITTaxPaymentsJson
                {
                    public Int64 slno { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                }

                public Int64 ReleifUS89 { get; set; }
            }
            /// <summary>
            /// Holds four donation groups, each dropped when null. Each group pairs a DoneeWithPan
            /// list with four totals, and the four grand totals at the end are always written. No
            /// total is computed from its list.
            /// </summary>
            public class Schedule80gJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentCash { get; set; }
                    public int TotDon100PercentOtherMode { get; set; }
                    public int TotDon100Percent { get; set; }
                    public int TotEligibleDon100Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentNoApprReqdCash { get; set; }
                    public int TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public int TotDon50PercentNoApprReqd { get; set; }
                    public int TotEligibleDon50Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentApprReqdCash { get; set; }
                    public int TotDon100PercentApprReqdOtherMode { get; set; }
                    public int TotDon100PercentApprReqd { get; set; }
                    public int TotEligibleDon100PercentApprReqd { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentApprReqdCash { get; set; }
                    public int TotDon50PercentApprReqdOtherMode { get; set; }
                    public int TotDon50PercentApprReqd { get; set; }
                    public int TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// Shared by all four donation groups, so changing this class changes the JSON of
                /// each. AddressDetail has no Ignore attribute and is written as null when unset.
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
                public int TotalDonationsUs80GCash { get; set; }
                public int TotalDonationsUs80GOtherMode { get; set; }
                public int TotalDonationsUs80G { get; set; }
                public int TotalEligibleDonationsUs80G { get; set; }
            }
            /// <summary>
            /// Used by DoneewithpanJson. Unlike AddressJSON, its PinCode has no zero check and is
            /// always written.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public int PinCode { get; set; }
            }
            /// <summary>
            /// Consists of one nested object whose two flags are strings and whose amounts are
            /// ints. All of them are written unconditionally once Sec80DSelfFamSrCtznHealth is set.
            /// </summary>
            public class Schedule80dJson
            {
                public Sec80dselffamsrctznhealthJson Sec80DSelfFamSrCtznHealth { get; set; }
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
                        /// <summary>
                        /// This check looks only at OthNatOfInc itself, not at NatureDesc. That
                        /// differs from the "OTH" tests used for salary and other-source entries.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (String.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public string OthNatOfInc { get; set; }

                        public int OthAmount { get; set; }
                    }
                    public int OthersTotalTaxExe { get; set; }
                }
            }
            /// <summary>
            /// Declaration, Capacity and Place are always written. An unset Declaration appears as
            /// null.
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
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public int ReImbFrmGov { get; set; }
            }
            /// <summary>
            /// The three NatOfBus lists and the goods and GSTIN lists are dropped when null. The
            /// summary objects PersumptiveInc44AD, PersumptiveInc44ADA, PersumptiveInc44AE and
            /// FinanclPartclrOfBusiness have no attribute and are written as null when unset.
            /// </summary>
            public class SchedulebpJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                    public int GrsTrnOverBank { get; set; }
                    public int GrsTrnOverAnyOthMode { get; set; }
                    public int PersumptiveInc44AD6Per { get; set; }
                    public int PersumptiveInc44AD8Per { get; set; }
                    public int TotPersumptiveInc44AD { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                    public int GrsReceipt { get; set; }
                    public int TotPersumptiveInc44ADA { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
                public class Natofbus44aeJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// One entry per item in GoodsDtlsUs44AE. All five fields, including the int
                /// TonnageCapacity, HoldingPeriod and PresumptiveIncome, are written even when
                /// zero.
                /// </summary>
                public class Goodsdtlsus44aeJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public int TonnageCapacity { get; set; }
                    public int HoldingPeriod { get; set; }
                    public int PresumptiveIncome { get; set; }
                }
                public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }
                public class Persumptiveinc44aeJson
                {
                    public int TotPersumInc44AE { get; set; }
                    public int SalInterestByFirm { get; set; }
                    public int TotalPersumptiveInc { get; set; }
                    public int IncChargeableUnderBus { get; set; }
                }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public int AmtTurnGrossRcptGSTIN { get; set; }
                }
                /// <summary>
                /// Stored independently of the TurnoverGrsRcptForGSTIN list. Summing
                /// AmtTurnGrossRcptGSTIN into it is left to the caller.
                /// </summary>
                public int TotalTurnoverGrsRcptGSTIN { get; set; }
                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }
                /// <summary>
                /// Fifteen int fields, all written unconditionally. TotCapLiabilities and
                /// TotalAssets are stored values and are not derived from the fields beside them.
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
            public class ScheduleitJson
            {
                public List<TaxpaymentsJSon> TaxPayment { get; set; }
                public class TaxpaymentsJSon
                {
                    /// <summary>
                    /// PaymentType is hidden when empty. BSRCode, DateDep, SrlNoOfChaln and Amt are
                    /// always written, the last two as ints.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (String.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string PaymentType { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public int SrlNoOfChaln { get; set; }
                    public int Amt { get; set; }
                }
                public int TotalTaxPayments { get; set; }
            }
            public class ScheduletcsJson
            {
                public List<TCSJson> TCS { get; set; }
                public class TCSJson
                {
                    /// <summary>
                    /// References the shared EmployerOrDeductorOrCollectDetlJson, the same class
                    /// used by TDSonSalaryJson, so both lists write the identical TAN and name
                    /// pair.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int Amtfrom26AS { get; set; }
                    public int TotalTCS { get; set; }
                    public int AmtTCSClaimedThisYear { get; set; }
                }
                public int TotalSchTCS { get; set; }
            }
            public class TdsonsalariesJson
            {
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public class TDSonSalaryJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int IncChrgSal { get; set; }
                    public int TotalTDSSal { get; set; }
                }
                public int TotalTDSonSalaries { get; set; }
            }
            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
                public class TDSonOthThanSalDtlsJson
                {

                    public string TANOfDeductor { get; set; }

                    /// <summary>
                    /// Here DeductedYr is a string and is omitted when null or empty. In
                    /// TDS3DetailsJson the key of the same name holds an int.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (String.IsNullOrEmpty(DeductedYr))
                            return false;
                        else
                            return true;
                    }

                    public string DeductedYr { get; set; }

                    /// <summary>
                    /// A zero BroughtFwdTDSAmt is omitted, while TDSDeducted, TDSClaimed,
                    /// GrossAmount and TDSCreditCarriedFwd are written even at zero.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }

                    public int BroughtFwdTDSAmt { get; set; }
                    public int TDSDeducted { get; set; }
                    public int TDSClaimed { get; set; }
                    public int GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public int TDSCreditCarriedFwd { get; set; }

                }
                public int TotalTDSonOthThanSals { get; set; }
            }
            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }
                public class TDS3DetailsJson
                {
                    public string PANofTenant { get; set; }

                    /// <summary>
                    /// AadhaarofTenant is hidden when empty, while PANofTenant is always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (String.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// DeductedYr is an int in this class, so zero is what omits it. A document
                    /// read into this class needs a JSON number here, whereas
                    /// TDSonOthThanSalDtlsJson reads the same key as a string.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr == 0)
                            return false;
                        else
                            return true;
                    }
                    public int DeductedYr { get; set; }

                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }
                    public int BroughtFwdTDSAmt { get; set; }
                    public int TDSDeducted { get; set; }
                    public int TDSClaimed { get; set; }
                    public int GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public int TDSCreditCarriedFwd { get; set; }
                }
                public int TotalTDS3Details { get; set; }
            }
            /// <summary>
            /// Shared by ScheduletcsJson and TdsonsalariesJson. TAN and
            /// EmployerOrDeductorOrCollecterName are always written, as null if unset.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
