/*
 * Object model that Newtonsoft.Json maps to and from a tax-return JSON document whose root object
 * holds an "ITR" key, which wraps an "ITR7" key. A caller builds the tree of nested classes and
 * serializes it, or deserializes JSON into it; nothing here computes values, so every total, flag
 * and amount is written exactly as assigned. Each property has a JsonProperty attribute that fixes
 * its exact JSON key. Many properties also have a ShouldSerializeX method that Newtonsoft calls
 * before writing X, so empty strings and zero numbers are left out. NullValueHandling.Ignore on
 * selected properties drops null sections and lists. A few classes sit beside ITR7JSon rather than
 * inside it, and some schedules reuse one nested row type.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the tree. Serializing an instance gives {"ITR":{"ITR7":{...}}}, so a caller must set
    /// ITR and then ITR.ITR7 before any section can appear. Besides ITRJson and ITR7JSon, this
    /// class also holds ScheduleFAJSon, ScheduleSHJSon, the Part B classes and VerificationJSon.
    /// Properties of ITR7JSon refer to those types by their short names, and C# finds them through
    /// this enclosing class.
    /// </summary>
    public class ITR7UMainJson
    {
        /// <summary>
        /// Required.Default makes the key optional on read: a JSON document without "ITR"
        /// deserializes without error and leaves ITR null. On write there is no omission rule, so
        /// with default serializer settings a null ITR is written as "ITR": null rather than being
        /// dropped.
        /// </summary>
        [JsonProperty(PropertyName = "ITR", Required = Required.Default)]
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Wrapper with a single member. It only adds the "ITR7" nesting level and holds no values
        /// of its own.
        /// </summary>
        public class ITRJson
        {
            /// <summary>
            /// Has neither a ShouldSerialize method nor NullValueHandling. An ITRJson whose ITR7
            /// was never assigned therefore writes {"ITR7": null} under default settings, and
            /// reading such JSON back leaves ITR7 null.
            /// </summary>
            [JsonProperty(PropertyName = "ITR7", Required = Required.Default)]
            public ITR7JSon ITR7 { get; set; }
        }
        /// <summary>
        /// Body of the return. It has two kinds of section property. Those marked
        /// NullValueHandling.Ignore disappear from the output when left null. The rest are written
        /// even when null: CreationInfo, Form_ITR7, PartA_GEN1, PartA_GEN2, PartA_139_8A,
        /// ITRScheduleK, PartB_TI, PartB_TTI, PartB-ATI and Verification. A caller that wants a
        /// section absent can leave only the first kind null.
        /// </summary>
        public class ITR7JSon
        {
            /// <summary>
            /// Written even when null, because this attribute has no NullValueHandling and no
            /// ShouldSerializeCreationInfo method exists.
            /// </summary>
            [JsonProperty(PropertyName = "CreationInfo", Required = Required.Default)]
            public CreationInfoJSon CreationInfo { get; set; }
            /// <summary>
            /// Metadata block. All six members are plain strings with no omission method, so an
            /// unset member is written as null instead of being dropped. On read, any key the JSON
            /// lacks keeps its null default.
            /// </summary>
            public class CreationInfoJSon
            {
                /// <summary>
                /// The version is held as text, so a value such as "1.0" is written quoted. Nothing
                /// in this model parses or compares it.
                /// </summary>
                [JsonProperty(PropertyName = "SWVersionNo", Required = Required.Default)]
                public string SWVersionNo { get; set; }
                [JsonProperty(PropertyName = "SWCreatedBy", Required = Required.Default)]
                public string SWCreatedBy { get; set; }
                [JsonProperty(PropertyName = "JSONCreatedBy", Required = Required.Default)]
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// A string, not a DateTime: no date parsing or formatting happens here. The caller
                /// supplies the exact text to write, and deserialization returns the raw text
                /// unchanged.
                /// </summary>
                [JsonProperty(PropertyName = "JSONCreationDate", Required = Required.Default)]
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// Always written, null when unset, like every other CreationInfo member.
                /// </summary>
                [JsonProperty(PropertyName = "IntermediaryCity", Required = Required.Default)]
                public string IntermediaryCity { get; set; }
                /// <summary>
                /// Nothing in this model computes or checks Digest. It is stored and written
                /// exactly as assigned, and reading JSON fills it without validation.
                /// </summary>
                [JsonProperty(PropertyName = "Digest", Required = Required.Default)]
                public string Digest { get; set; }
            }
            /// <summary>
            /// Like CreationInfo, this property is written as null when unassigned, because no
            /// omission rule is attached to it.
            /// </summary>
            [JsonProperty(PropertyName = "Form_ITR7", Required = Required.Default)]
            public Form_ITR7JSon Form_ITR7 { get; set; }
            /// <summary>
            /// Five strings that identify the form and its schema. None has a ShouldSerialize
            /// method, so all five keys are always present in the output.
            /// </summary>
            public class Form_ITR7JSon
            {
                [JsonProperty(PropertyName = "FormName", Required = Required.Default)]
                public string FormName { get; set; }
                [JsonProperty(PropertyName = "Description", Required = Required.Default)]
                public string Description { get; set; }
                /// <summary>
                /// Plain string with no default. It is separate from PartA_139_8A.AssessmentYear,
                /// which starts as "2021"; setting one does not change the other.
                /// </summary>
                [JsonProperty(PropertyName = "AssessmentYear", Required = Required.Default)]
                public string AssessmentYear { get; set; }
                /// <summary>
                /// SchemaVer and FormVer below are strings, so values like "Ver1.0" or "1" pass
                /// through untouched and are never compared to anything in this file.
                /// </summary>
                [JsonProperty(PropertyName = "SchemaVer", Required = Required.Default)]
                public string SchemaVer { get; set; }
                [JsonProperty(PropertyName = "FormVer", Required = Required.Default)]
                public string FormVer { get; set; }
            }
            /// <summary>
            /// General-information section. It has no NullValueHandling, so a null PartA_GEN1 is
            /// still emitted as a null key.
            /// </summary>
            [JsonProperty(PropertyName = "PartA_GEN1", Required = Required.Default)]
            public PartA_GEN1JSon PartA_GEN1 { get; set; }
            /// <summary>
            /// Mixes members that are always written (OrgFirmInfo, FilingStatus) with optional
            /// lists that are dropped only when null. An empty List still serializes as [], because
            /// NullValueHandling.Ignore tests for null, not for an empty list.
            /// </summary>
            public class PartA_GEN1JSon
            {
                /// <summary>
                /// No omission rule, so this object key is present even when the caller leaves it
                /// null.
                /// </summary>
                [JsonProperty(PropertyName = "OrgFirmInfo", Required = Required.Default)]
                public OrgFirmInfoJSon OrgFirmInfo { get; set; }
                /// <summary>
                /// Identity and address details for the filer. Only SubStatus among its direct
                /// members can be omitted. AssesseeName, PAN, Address, DateOFFormOrIncorp and
                /// StatusOrCompanyType are always written.
                /// </summary>
                public class OrgFirmInfoJSon
                {
                    /// <summary>
                    /// Nested object rather than a flat string, so the JSON reads "AssesseeName":
                    /// {"SurNameOrOrgName": "..."}.
                    /// </summary>
                    [JsonProperty(PropertyName = "AssesseeName", Required = Required.Default)]
                    public AssesseeNameJSon AssesseeName { get; set; }
                    /// <summary>
                    /// Wrapper with a single member. An allocated but empty instance writes
                    /// {"SurNameOrOrgName": null}.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        /// <summary>
                        /// No omission method, so the key is written even when the name is null or
                        /// "".
                        /// </summary>
                        [JsonProperty(PropertyName = "SurNameOrOrgName", Required = Required.Default)]
                        public string SurNameOrOrgName { get; set; }
                    }
                    /// <summary>
                    /// Plain string with no format check and no omission method. An unset value
                    /// writes "PAN": null.
                    /// </summary>
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    /// <summary>
                    /// No NullValueHandling on this property, so leaving Address null writes
                    /// "Address": null instead of removing the block.
                    /// </summary>
                    [JsonProperty(PropertyName = "Address", Required = Required.Default)]
                    public AddressJSon Address { get; set; }
                    /// <summary>
                    /// Address block. Most optional members carry a ShouldSerialize method. For
                    /// example, with ResidenceName = "" and RoadOrStreet = "Main Street", the
                    /// output has a RoadOrStreet key and no ResidenceName key. ResidenceNo,
                    /// LocalityOrArea, CityOrTownOrDistrict, StateCode, CountryCodeMobile, MobileNo
                    /// and EmailAddress have no such method and are always written.
                    /// </summary>
                    public class AddressJSon
                    {
                        /// <summary>
                        /// Always written; a null ResidenceNo appears as "ResidenceNo": null.
                        /// </summary>
                        [JsonProperty(PropertyName = "ResidenceNo", Required = Required.Default)]
                        public string ResidenceNo { get; set; }
                        [JsonProperty(PropertyName = "ResidenceName", Required = Required.Default)]
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// Newtonsoft looks up this method by name, ShouldSerialize followed by the
                        /// exact property name, and calls it before writing ResidenceName; false
                        /// skips the key. Both null and "" return false, while a single space
                        /// returns true and is written. Renaming the property without also renaming
                        /// this method silently turns the omission off. The method has no effect on
                        /// deserialization.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        { if (string.IsNullOrEmpty(this.ResidenceName)) return false; else return true; }
                        [JsonProperty(PropertyName = "RoadOrStreet", Required = Required.Default)]
                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// Same rule as ResidenceName: an empty street name drops the key instead
                        /// of writing "RoadOrStreet": "".
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        { if (string.IsNullOrEmpty(this.RoadOrStreet)) return false; else return true; }
                        /// <summary>
                        /// No omission method, unlike its neighbours RoadOrStreet and CountryCode,
                        /// so LocalityOrArea is written even when empty.
                        /// </summary>
                        [JsonProperty(PropertyName = "LocalityOrArea", Required = Required.Default)]
                        public string LocalityOrArea { get; set; }
                        [JsonProperty(PropertyName = "CityOrTownOrDistrict", Required = Required.Default)]
                        public string CityOrTownOrDistrict { get; set; }
                        /// <summary>
                        /// Always written. Only CountryCode, further down, can vanish when empty.
                        /// </summary>
                        [JsonProperty(PropertyName = "StateCode", Required = Required.Default)]
                        public string StateCode { get; set; }
                        [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Unlike StateCode above, CountryCode is dropped when null or empty, so an
                        /// address can leave it unset and the key simply disappears.
                        /// </summary>
                        public bool ShouldSerializeCountryCode()
                        { if (string.IsNullOrEmpty(this.CountryCode)) return false; else return true; }
                        /// <summary>
                        /// An int, so it cannot hold null: the unset value is 0, and
                        /// ShouldSerializePinCode treats 0 as absent.
                        /// </summary>
                        [JsonProperty(PropertyName = "PinCode", Required = Required.Default)]
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Returns false only for exactly 0. PinCode = 0 omits the key; PinCode =
                        /// 123456 writes "PinCode":123456 as an unquoted JSON number. A negative
                        /// value is not 0 and is written.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (this.PinCode == default(int)) return false; else return true; }
                        [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// A string beside the numeric PinCode, each with its own omission rule. An
                        /// address with PinCode 0 and ZipCode "" writes neither key, and one with
                        /// both set writes both.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        { if (string.IsNullOrEmpty(this.ZipCode)) return false; else return true; }
                        /// <summary>
                        /// NullValueHandling.Ignore at property level drops the whole Phone object
                        /// when it is null, whatever the serializer-wide null setting is. Once
                        /// Phone is assigned, both of its members are always written, even when 0.
                        /// </summary>
                        [JsonProperty(PropertyName = "Phone", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        /// <summary>
                        /// Numeric pair with no omission methods. A new PhoneJSon with nothing
                        /// assigned writes {"STDcode":0,"PhoneNo":0}. Both members are integer
                        /// types, so a leading zero in a code is not kept.
                        /// </summary>
                        public class PhoneJSon
                        {
                            [JsonProperty(PropertyName = "STDcode", Required = Required.Default)]
                            public int STDcode { get; set; }
                            /// <summary>
                            /// A long, not an int, because an int tops out at 2147483647. A
                            /// ten-digit number such as 9876543210 would not fit.
                            /// </summary>
                            [JsonProperty(PropertyName = "PhoneNo", Required = Required.Default)]
                            public long PhoneNo { get; set; }
                        }
                        /// <summary>
                        /// Stored as a long, so it is written as an unquoted number with any
                        /// leading zero dropped.
                        /// </summary>
                        [JsonProperty(PropertyName = "Fax", Required = Required.Default)]
                        public long Fax { get; set; }
                        /// <summary>
                        /// Fax = 0, which is also the value a new AddressJSon starts with, omits
                        /// the key. Any non-zero long is written as a bare number.
                        /// </summary>
                        public bool ShouldSerializeFax() { if (this.Fax == default(long)) return false; else return true; }
                        /// <summary>
                        /// No omission method: a primary mobile country code that was never set is
                        /// written as 0, not left out.
                        /// </summary>
                        [JsonProperty(PropertyName = "CountryCodeMobile", Required = Required.Default)]
                        public int CountryCodeMobile { get; set; }
                        /// <summary>
                        /// Always written. A ten-digit value like 9876543210 exceeds the int
                        /// maximum of 2147483647, which is why the type is long.
                        /// </summary>
                        [JsonProperty(PropertyName = "MobileNo", Required = Required.Default)]
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// The two secondary-mobile members are omitted independently, because each
                        /// ShouldSerialize method checks only its own property.
                        /// </summary>
                        [JsonProperty(PropertyName = "CountryCodeMobileNoSec", Required = Required.Default)]
                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// Returns false only for 0. With CountryCodeMobileNoSec = 44 and
                        /// MobileNoSec = 0, the code key is written and the number key is not.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        { if (this.CountryCodeMobileNoSec == default(int)) return false; else return true; }
                        [JsonProperty(PropertyName = "MobileNoSec", Required = Required.Default)]
                        public long MobileNoSec { get; set; }
                        /// <summary>
                        /// Omits the key when MobileNoSec is 0, whether or not its country code is
                        /// set.
                        /// </summary>
                        public bool ShouldSerializeMobileNoSec()
                        { if (this.MobileNoSec == default(long)) return false; else return true; }
                        /// <summary>
                        /// Always written, so an unset primary email appears as null. The secondary
                        /// address just below can be omitted instead.
                        /// </summary>
                        [JsonProperty(PropertyName = "EmailAddress", Required = Required.Default)]
                        public string EmailAddress { get; set; }
                        [JsonProperty(PropertyName = "EmailAddressSecondary", Required = Required.Default)]
                        public string EmailAddressSecondary { get; set; }
                        /// <summary>
                        /// Null or "" drops the key, so a record with one email address produces no
                        /// EmailAddressSecondary entry.
                        /// </summary>
                        public bool ShouldSerializeEmailAddressSecondary()
                        { if (string.IsNullOrEmpty(this.EmailAddressSecondary)) return false; else return true; }
                    }
                    /// <summary>
                    /// Date kept as caller-formatted text. Nothing here checks its layout, and it
                    /// is always written.
                    /// </summary>
                    [JsonProperty(PropertyName = "DateOFFormOrIncorp", Required = Required.Default)]
                    public string DateOFFormOrIncorp { get; set; }
                    /// <summary>
                    /// Always written. Only SubStatus, right after it, has an omission rule.
                    /// </summary>
                    [JsonProperty(PropertyName = "StatusOrCompanyType", Required = Required.Default)]
                    public string StatusOrCompanyType { get; set; }
                    [JsonProperty(PropertyName = "SubStatus", Required = Required.Default)]
                    public string SubStatus { get; set; }
                    /// <summary>
                    /// Omits SubStatus when it is null or empty, so a status with no sub-status
                    /// adds no extra key.
                    /// </summary>
                    public bool ShouldSerializeSubStatus()
                    { if (string.IsNullOrEmpty(this.SubStatus)) return false; else return true; }
                }
                [JsonProperty(PropertyName = "ProjectOrInstDtlsFlg", Required = Required.Default)]
                public string ProjectOrInstDtlsFlg { get; set; }
                /// <summary>
                /// The flag is written only when non-empty. Nothing ties it to ProjectOrInstDtls:
                /// setting the flag does not create the list, and filling the list does not set the
                /// flag.
                /// </summary>
                public bool ShouldSerializeProjectOrInstDtlsFlg()
                { if (string.IsNullOrEmpty(this.ProjectOrInstDtlsFlg)) return false; else return true; }
                /// <summary>
                /// A null list is left out entirely. An empty List writes "ProjectOrInstDtls": [],
                /// and each element is written as an object with three keys.
                /// </summary>
                [JsonProperty(PropertyName = "ProjectOrInstDtls", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                public List<ProjectOrInstDtlsJSon> ProjectOrInstDtls { get; set; }
                /// <summary>
                /// Row type with three always-written strings, none of which has an omission rule.
                /// </summary>
                public class ProjectOrInstDtlsJSon
                {
                    [JsonProperty(PropertyName = "NameOfProjectOrInst", Required = Required.Default)]
                    public string NameOfProjectOrInst { get; set; }
                    [JsonProperty(PropertyName = "ActivityNature", Required = Required.Default)]
                    public string ActivityNature { get; set; }
                    /// <summary>
                    /// A string rather than a number, so codes keep any leading zero and are
                    /// written quoted.
                    /// </summary>
                    [JsonProperty(PropertyName = "ClassificationCode", Required = Required.Default)]
                    public string ClassificationCode { get; set; }
                }
                /// <summary>
                /// Dropped only when null. The caller decides whether to assign an empty list,
                /// which appears as [].
                /// </summary>
                [JsonProperty(PropertyName = "RegApprUnderITADtls", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                public List<RegApprUnderITADtlsJSon> RegApprUnderITADtls { get; set; }
                /// <summary>
                /// Registration row. Its first five members are always written. The last four each
                /// have a ShouldSerialize method and appear only when non-empty, so a row that
                /// fills only the first five produces five keys.
                /// </summary>
                public class RegApprUnderITADtlsJSon
                {
                    [JsonProperty(PropertyName = "SectionRegistered", Required = Required.Default)]
                    public string SectionRegistered { get; set; }
                    [JsonProperty(PropertyName = "RegSecExmpClaimed", Required = Required.Default)]
                    public string RegSecExmpClaimed { get; set; }
                    /// <summary>
                    /// Dates in this row are strings. Whatever text the caller assigns is written
                    /// verbatim.
                    /// </summary>
                    [JsonProperty(PropertyName = "RegApprovalDate", Required = Required.Default)]
                    public string RegApprovalDate { get; set; }
                    [JsonProperty(PropertyName = "ApprovalRegistrationNo", Required = Required.Default)]
                    public string ApprovalRegistrationNo { get; set; }
                    [JsonProperty(PropertyName = "ApprovingAuthority", Required = Required.Default)]
                    public string ApprovingAuthority { get; set; }
                    [JsonProperty(PropertyName = "AppnForRegAsPerNewProv", Required = Required.Default)]
                    public string AppnForRegAsPerNewProv { get; set; }
                    /// <summary>
                    /// Drops AppnForRegAsPerNewProv when it is null or "". Any other text,
                    /// including whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializeAppnForRegAsPerNewProv()
                    { if (string.IsNullOrEmpty(this.AppnForRegAsPerNewProv)) return false; else return true; }
                    [JsonProperty(PropertyName = "SectionRegnApplied", Required = Required.Default)]
                    public string SectionRegnApplied { get; set; }
                    /// <summary>
                    /// Same test for SectionRegnApplied. It is independent of the other three
                    /// optional members in this row.
                    /// </summary>
                    public bool ShouldSerializeSectionRegnApplied()
                    { if (string.IsNullOrEmpty(this.SectionRegnApplied)) return false; else return true; }
                    [JsonProperty(PropertyName = "DateOfAppnRegnOrApprPrv", Required = Required.Default)]
                    public string DateOfAppnRegnOrApprPrv { get; set; }
                    /// <summary>
                    /// Omits the date key when empty. A non-empty string is written without any
                    /// date validation.
                    /// </summary>
                    public bool ShouldSerializeDateOfAppnRegnOrApprPrv()
                    { if (string.IsNullOrEmpty(this.DateOfAppnRegnOrApprPrv)) return false; else return true; }
                    [JsonProperty(PropertyName = "SecExempOptUndNewProvsn", Required = Required.Default)]
                    public string SecExempOptUndNewProvsn { get; set; }
                    /// <summary>
                    /// Last of the four optional members. A row where all four are empty serializes
                    /// with only the five leading keys.
                    /// </summary>
                    public bool ShouldSerializeSecExempOptUndNewProvsn()
                    { if (string.IsNullOrEmpty(this.SecExempOptUndNewProvsn)) return false; else return true; }
                }
                /// <summary>
                /// List of registrations under other laws. It is omitted when null and written as
                /// [] when empty.
                /// </summary>
                [JsonProperty(PropertyName = "RegApprUnderOthITADtls", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                public List<RegApprUnderOthITADtlsJSon> RegApprUnderOthITADtls { get; set; }
                /// <summary>
                /// Four strings with no omission methods, so every element always carries all four
                /// keys.
                /// </summary>
                public class RegApprUnderOthITADtlsJSon
                {
                    [JsonProperty(PropertyName = "LawRegistered", Required = Required.Default)]
                    public string LawRegistered { get; set; }
                    [JsonProperty(PropertyName = "RegApprDate", Required = Required.Default)]
                    public string RegApprDate { get; set; }
                    [JsonProperty(PropertyName = "ApprovalRegistrationNo", Required = Required.Default)]
                    public string ApprovalRegistrationNo { get; set; }
                    [JsonProperty(PropertyName = "ApprovingAuthority", Required = Required.Default)]
                    public string ApprovingAuthority { get; set; }
                }
                /// <summary>
                /// Always written. A null FilingStatus appears as "FilingStatus": null under
                /// default settings.
                /// </summary>
                [JsonProperty(PropertyName = "FilingStatus", Required = Required.Default)]
                public FilingStatusJSon FilingStatus { get; set; }
                /// <summary>
                /// Filing details. It mixes always-written members (ReturnFileSec,
                /// SecExemptionClaimed, ResidentialStatus, PartnerInFirmFlg,
                /// HeldUnlistedEqShrPrYrFlg) with optional strings and numbers, and with
                /// sub-objects that are dropped when null.
                /// </summary>
                public class FilingStatusJSon
                {
                    [JsonProperty(PropertyName = "ReturnFileSec", Required = Required.Default)]
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    /// <summary>
                    /// Two-member object. Neither member has an omission method, so both keys are
                    /// always written.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        /// <summary>
                        /// An int with no omission method, so an unset section writes 0 rather than
                        /// leaving the key out.
                        /// </summary>
                        [JsonProperty(PropertyName = "IncomeTaxSec", Required = Required.Default)]
                        public int IncomeTaxSec { get; set; }
                        [JsonProperty(PropertyName = "ReturnFurnishedSec", Required = Required.Default)]
                        public string ReturnFurnishedSec { get; set; }
                    }
                    /// <summary>
                    /// Always written, as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "SecExemptionClaimed", Required = Required.Default)]
                    public string SecExemptionClaimed { get; set; }
                    [JsonProperty(PropertyName = "ReceiptNo", Required = Required.Default)]
                    public long ReceiptNo { get; set; }
                    /// <summary>
                    /// ReceiptNo is a long. The value 0 omits the key, and any other value,
                    /// including a negative one, is written as a bare number.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo()
                    { if (this.ReceiptNo == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "OrigRetFiledDate", Required = Required.Default)]
                    public string OrigRetFiledDate { get; set; }
                    /// <summary>
                    /// Drops the original filing date when it is null or empty, so the key appears
                    /// only when the caller fills it.
                    /// </summary>
                    public bool ShouldSerializeOrigRetFiledDate()
                    { if (string.IsNullOrEmpty(this.OrigRetFiledDate)) return false; else return true; }
                    [JsonProperty(PropertyName = "UniqueNumNoticeUs", Required = Required.Default)]
                    public string UniqueNumNoticeUs { get; set; }
                    /// <summary>
                    /// Same empty-string rule for the notice number field.
                    /// </summary>
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    { if (string.IsNullOrEmpty(this.UniqueNumNoticeUs)) return false; else return true; }
                    [JsonProperty(PropertyName = "NoticeDateUnderSec", Required = Required.Default)]
                    public string NoticeDateUnderSec { get; set; }
                    /// <summary>
                    /// Omits the notice date when it is empty. It is checked independently of
                    /// UniqueNumNoticeUs, so either one can appear alone.
                    /// </summary>
                    public bool ShouldSerializeNoticeDateUnderSec()
                    { if (string.IsNullOrEmpty(this.NoticeDateUnderSec)) return false; else return true; }
                    /// <summary>
                    /// Always written, unlike the optional notice fields around it.
                    /// </summary>
                    [JsonProperty(PropertyName = "ResidentialStatus", Required = Required.Default)]
                    public string ResidentialStatus { get; set; }
                    [JsonProperty(PropertyName = "ClaimUS9090A91Flg", Required = Required.Default)]
                    public string ClaimUS9090A91Flg { get; set; }
                    /// <summary>
                    /// Drops the flag when it is empty, so an absent flag and an empty one produce
                    /// the same JSON.
                    /// </summary>
                    public bool ShouldSerializeClaimUS9090A91Flg()
                    { if (string.IsNullOrEmpty(this.ClaimUS9090A91Flg)) return false; else return true; }
                    [JsonProperty(PropertyName = "AsseseeRepFlg", Required = Required.Default)]
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// The flag is optional in the output. Nothing here links it to AssesseeRep
                    /// below: each is set and omitted on its own.
                    /// </summary>
                    public bool ShouldSerializeAsseseeRepFlg()
                    { if (string.IsNullOrEmpty(this.AsseseeRepFlg)) return false; else return true; }
                    /// <summary>
                    /// The whole representative block is omitted when AssesseeRep is null,
                    /// regardless of what AsseseeRepFlg holds.
                    /// </summary>
                    [JsonProperty(PropertyName = "AssesseeRep", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJSon AssesseeRep { get; set; }
                    /// <summary>
                    /// Representative details. RepName, RepCapacity and RepAddress are always
                    /// written; RepPAN and RepAadhaar appear only when non-empty.
                    /// </summary>
                    public class AssesseeRepJSon
                    {
                        [JsonProperty(PropertyName = "RepName", Required = Required.Default)]
                        public string RepName { get; set; }
                        [JsonProperty(PropertyName = "RepCapacity", Required = Required.Default)]
                        public string RepCapacity { get; set; }
                        [JsonProperty(PropertyName = "RepAddress", Required = Required.Default)]
                        public string RepAddress { get; set; }
                        [JsonProperty(PropertyName = "RepPAN", Required = Required.Default)]
                        public string RepPAN { get; set; }
                        /// <summary>
                        /// Omits RepPAN for null or "". A representative with only an Aadhaar value
                        /// writes that key and leaves this one out.
                        /// </summary>
                        public bool ShouldSerializeRepPAN()
                        { if (string.IsNullOrEmpty(this.RepPAN)) return false; else return true; }
                        [JsonProperty(PropertyName = "RepAadhaar", Required = Required.Default)]
                        public string RepAadhaar { get; set; }
                        /// <summary>
                        /// Drops RepAadhaar when it is empty. It is checked separately from RepPAN,
                        /// so both, either or neither may appear.
                        /// </summary>
                        public bool ShouldSerializeRepAadhaar()
                        { if (string.IsNullOrEmpty(this.RepAadhaar)) return false; else return true; }
                    }
                    /// <summary>
                    /// Always written, even when PartnerInFirm below is null.
                    /// </summary>
                    [JsonProperty(PropertyName = "PartnerInFirmFlg", Required = Required.Default)]
                    public string PartnerInFirmFlg { get; set; }
                    /// <summary>
                    /// The block is dropped when null. When it is set, its inner list has no such
                    /// rule (see below).
                    /// </summary>
                    [JsonProperty(PropertyName = "PartnerInFirm", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public PartnerInFirmJSon PartnerInFirm { get; set; }
                    /// <summary>
                    /// Wrapper around one list. That list has no NullValueHandling, so a
                    /// PartnerInFirm whose list was never assigned writes "PartnerInFirmDtls": null
                    /// under default settings.
                    /// </summary>
                    public class PartnerInFirmJSon
                    {
                        /// <summary>
                        /// Not ignored when null, unlike the outer property. Assign at least an
                        /// empty list to get [] instead of null.
                        /// </summary>
                        [JsonProperty(PropertyName = "PartnerInFirmDtls", Required = Required.Default)]
                        public List<PartnerInFirmDtlsJSon> PartnerInFirmDtls { get; set; }
                        /// <summary>
                        /// Row with two strings, both always written.
                        /// </summary>
                        public class PartnerInFirmDtlsJSon
                        {
                            [JsonProperty(PropertyName = "NameOfFirm", Required = Required.Default)]
                            public string NameOfFirm { get; set; }
                            [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                            public string PAN { get; set; }
                        }
                    }
                    /// <summary>
                    /// Flag written even when HeldUnlistedEqShrPrYr is null. The two are not linked
                    /// in code.
                    /// </summary>
                    [JsonProperty(PropertyName = "HeldUnlistedEqShrPrYrFlg", Required = Required.Default)]
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    /// <summary>
                    /// Omitted when null. When set, its inner list is written as null if
                    /// unassigned, because that list lacks NullValueHandling.
                    /// </summary>
                    [JsonProperty(PropertyName = "HeldUnlistedEqShrPrYr", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJSon HeldUnlistedEqShrPrYr { get; set; }
                    /// <summary>
                    /// Wrapper whose only member is the list of share rows.
                    /// </summary>
                    public class HeldUnlistedEqShrPrYrJSon
                    {
                        /// <summary>
                        /// No NullValueHandling, so an unassigned list becomes
                        /// "HeldUnlistedEqShrPrYrDtls": null in the output.
                        /// </summary>
                        [JsonProperty(PropertyName = "HeldUnlistedEqShrPrYrDtls", Required = Required.Default)]
                        public List<HeldUnlistedEqShrPrYrDtlsJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
                        /// <summary>
                        /// Share-holding row. The opening and closing balances, NameOfCompany and
                        /// CompanyType are always written. PAN and six movement figures are omitted
                        /// when empty or 0. For example, a row with only an opening and closing
                        /// balance of 100 shares writes six keys and leaves out PAN and all six
                        /// movement keys.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJSon
                        {
                            [JsonProperty(PropertyName = "NameOfCompany", Required = Required.Default)]
                            public string NameOfCompany { get; set; }
                            [JsonProperty(PropertyName = "CompanyType", Required = Required.Default)]
                            public string CompanyType { get; set; }
                            [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                            public string PAN { get; set; }
                            /// <summary>
                            /// Drops PAN for null or "", so a company with no PAN contributes no
                            /// PAN key.
                            /// </summary>
                            public bool ShouldSerializePAN()
                            { if (string.IsNullOrEmpty(this.PAN)) return false; else return true; }
                            /// <summary>
                            /// Opening-balance figures have no omission method and are always
                            /// written, 0 included.
                            /// </summary>
                            [JsonProperty(PropertyName = "OpngBalNumberOfShares", Required = Required.Default)]
                            public long OpngBalNumberOfShares { get; set; }
                            [JsonProperty(PropertyName = "OpngBalCostOfAcquisition", Required = Required.Default)]
                            public long OpngBalCostOfAcquisition { get; set; }
                            [JsonProperty(PropertyName = "ShrAcqDurYrNumberOfShares", Required = Required.Default)]
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            /// <summary>
                            /// Omits shares acquired during the year when the count is 0. A count
                            /// of 250 is written as 250.
                            /// </summary>
                            public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                            { if (this.ShrAcqDurYrNumberOfShares == default(long)) return false; else return true; }
                            [JsonProperty(PropertyName = "FaceValuePerShare", Required = Required.Default)]
                            public long FaceValuePerShare { get; set; }
                            /// <summary>
                            /// Omits face value when it is 0. Values are whole numbers because the
                            /// type is long, so a fractional price cannot be stored.
                            /// </summary>
                            public bool ShouldSerializeFaceValuePerShare()
                            { if (this.FaceValuePerShare == default(long)) return false; else return true; }
                            [JsonProperty(PropertyName = "IssuePricePerShare", Required = Required.Default)]
                            public long IssuePricePerShare { get; set; }
                            /// <summary>
                            /// Same zero test for the issue price. It is independent of
                            /// PurchasePricePerShare below.
                            /// </summary>
                            public bool ShouldSerializeIssuePricePerShare()
                            { if (this.IssuePricePerShare == default(long)) return false; else return true; }
                            [JsonProperty(PropertyName = "PurchasePricePerShare", Required = Required.Default)]
                            public long PurchasePricePerShare { get; set; }
                            /// <summary>
                            /// Drops the purchase price when it is 0. A row can therefore carry an
                            /// issue price, a purchase price, both or neither.
                            /// </summary>
                            public bool ShouldSerializePurchasePricePerShare()
                            { if (this.PurchasePricePerShare == default(long)) return false; else return true; }
                            [JsonProperty(PropertyName = "ShrTrnfNumberOfShares", Required = Required.Default)]
                            public long ShrTrnfNumberOfShares { get; set; }
                            /// <summary>
                            /// Omits the transferred-share count when it is 0, and the sale
                            /// consideration below follows its own zero test.
                            /// </summary>
                            public bool ShouldSerializeShrTrnfNumberOfShares()
                            { if (this.ShrTrnfNumberOfShares == default(long)) return false; else return true; }
                            [JsonProperty(PropertyName = "ShrTrnfSaleConsideration", Required = Required.Default)]
                            public long ShrTrnfSaleConsideration { get; set; }
                            /// <summary>
                            /// Drops the sale consideration when it is 0, even if
                            /// ShrTrnfNumberOfShares is non-zero.
                            /// </summary>
                            public bool ShouldSerializeShrTrnfSaleConsideration()
                            { if (this.ShrTrnfSaleConsideration == default(long)) return false; else return true; }
                            /// <summary>
                            /// Closing figures are always written. Nothing computes them from the
                            /// opening balance plus or minus the movements; they hold whatever the
                            /// caller sets.
                            /// </summary>
                            [JsonProperty(PropertyName = "ClsngBalNumberOfShares", Required = Required.Default)]
                            public long ClsngBalNumberOfShares { get; set; }
                            [JsonProperty(PropertyName = "ClsngBalCostOfAcquisition", Required = Required.Default)]
                            public long ClsngBalCostOfAcquisition { get; set; }
                        }
                    }
                }
            }
            /// <summary>
            /// Written even when null, because this property carries no NullValueHandling.
            /// </summary>
            [JsonProperty(PropertyName = "PartA_GEN2", Required = Required.Default)]
            public PartA_GEN2JSon PartA_GEN2 { get; set; }
            /// <summary>
            /// Second general-information section. OtherDetailsFor7 and the three lists are dropped
            /// when null. LiableSec44ABflg and LiableAnyOthThnINTActflg are always written.
            /// </summary>
            public class PartA_GEN2JSon
            {
                /// <summary>
                /// Omitted entirely when null, so none of its sub-blocks appears.
                /// </summary>
                [JsonProperty(PropertyName = "OtherDetailsFor7", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public OtherDetailsFor7JSon OtherDetailsFor7 { get; set; }
                /// <summary>
                /// Container for several optional sub-blocks. OtherDetailsUs2_15 and
                /// OtherDetailsUs80G are written even when null; OtherDetailsFC is dropped when
                /// null.
                /// </summary>
                public class OtherDetailsFor7JSon
                {
                    /// <summary>
                    /// No NullValueHandling, so an unset block is written as null.
                    /// </summary>
                    [JsonProperty(PropertyName = "OtherDetailsUs2_15", Required = Required.Default)]
                    public OtherDetailsUs2_15JSon OtherDetailsUs2_15 { get; set; }
                    /// <summary>
                    /// Activity details. The two percentages are doubles that are omitted at 0,
                    /// while the string members are always written.
                    /// </summary>
                    public class OtherDetailsUs2_15JSon
                    {
                        [JsonProperty(PropertyName = "CharitablePurposeOfGeneralPublic", Required = Required.Default)]
                        public string CharitablePurposeOfGeneralPublic { get; set; }
                        [JsonProperty(PropertyName = "ActivityNature2_15", Required = Required.Default)]
                        public string ActivityNature2_15 { get; set; }
                        /// <summary>
                        /// A double, so fractional percentages such as 12.5 survive serialization
                        /// as 12.5.
                        /// </summary>
                        [JsonProperty(PropertyName = "PercntNatureOfTrade", Required = Required.Default)]
                        public double PercntNatureOfTrade { get; set; }
                        /// <summary>
                        /// Compares the double with == against 0.0. Both 0.0 and -0.0 are omitted
                        /// and 0.01 is written. NaN is never equal to 0, so it is not filtered out
                        /// here.
                        /// </summary>
                        public bool ShouldSerializePercntNatureOfTrade()
                        {
                            if (this.PercntNatureOfTrade == default(double)) return false; else return true;
                        }
                        [JsonProperty(PropertyName = "ActivityRendering2_15", Required = Required.Default)]
                        public string ActivityRendering2_15 { get; set; }
                        /// <summary>
                        /// Second percentage, with the same zero rule as PercntNatureOfTrade.
                        /// </summary>
                        [JsonProperty(PropertyName = "PercntAnyTrade", Required = Required.Default)]
                        public double PercntAnyTrade { get; set; }
                        /// <summary>
                        /// Omits PercntAnyTrade only when it equals 0.0, checked independently of
                        /// the other percentage.
                        /// </summary>
                        public bool ShouldSerializePercntAnyTrade()
                        {
                            if (this.PercntAnyTrade == default(double)) return false; else return true;
                        }
                        /// <summary>
                        /// Omitted when null. Each element pairs an institution name with a long
                        /// amount, both always written.
                        /// </summary>
                        [JsonProperty(PropertyName = "AggAnnualRecptsofInst",Required = Required.Default, NullValueHandling=NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJSon> AggAnnualRecptsofInst { get; set; }
                        /// <summary>
                        /// Row type whose two members have no omission methods.
                        /// </summary>
                        public class AggAnnualRecptsofInstJSon
                        {
                            [JsonProperty(PropertyName = "NameOfTheInstitution", Required = Required.Default)]
                            public string NameOfTheInstitution { get; set; }
                            [JsonProperty(PropertyName = "AggregateAnnualReceipts", Required = Required.Default)]
                            public long AggregateAnnualReceipts { get; set; }
                        }
                    }
                    /// <summary>
                    /// Written even when null, unlike OtherDetailsFC further down.
                    /// </summary>
                    [JsonProperty(PropertyName = "OtherDetailsUs80G", Required = Required.Default)]
                    public OtherDetailsUs80GJSon OtherDetailsUs80G { get; set; }
                    /// <summary>
                    /// ApprovalUs80G is always written; the approval number and date appear only
                    /// when non-empty.
                    /// </summary>
                    public class OtherDetailsUs80GJSon
                    {
                        [JsonProperty(PropertyName = "ApprovalUs80G", Required = Required.Default)]
                        public string ApprovalUs80G { get; set; }
                        [JsonProperty(PropertyName = "ApprovalNo", Required = Required.Default)]
                        public string ApprovalNo { get; set; }
                        /// <summary>
                        /// Drops ApprovalNo for null or "". Checking ApprovalUs80G is left to the
                        /// caller.
                        /// </summary>
                        public bool ShouldSerializeApprovalNo()
                        { if (string.IsNullOrEmpty(this.ApprovalNo)) return false; else return true; }
                        [JsonProperty(PropertyName = "DateOfApproval", Required = Required.Default)]
                        public string DateOfApproval { get; set; }
                        /// <summary>
                        /// Omits the approval date when it is empty, independently of ApprovalNo.
                        /// </summary>
                        public bool ShouldSerializeDateOfApproval()
                        { if (string.IsNullOrEmpty(this.DateOfApproval)) return false; else return true; }
                    }
                    /// <summary>
                    /// Always written, even when no DateOfChange follows.
                    /// </summary>
                    [JsonProperty(PropertyName = "ChangeInActivitiesDuringYr", Required = Required.Default)]
                    public string ChangeInActivitiesDuringYr { get; set; }
                    [JsonProperty(PropertyName = "DateOfChange", Required = Required.Default)]
                    public string DateOfChange { get; set; }
                    /// <summary>
                    /// Drops the change date when it is empty. The key is not tied to
                    /// ChangeInActivitiesDuringYr in code.
                    /// </summary>
                    public bool ShouldSerializeDateOfChange()
                    { if (string.IsNullOrEmpty(this.DateOfChange)) return false; else return true; }
                    /// <summary>
                    /// FreshRegSec12A and FreshRegGrantedUs12AA are always written; only
                    /// DateOfFreshReg is optional.
                    /// </summary>
                    [JsonProperty(PropertyName = "FreshRegSec12A", Required = Required.Default)]
                    public string FreshRegSec12A { get; set; }
                    [JsonProperty(PropertyName = "FreshRegGrantedUs12AA", Required = Required.Default)]
                    public string FreshRegGrantedUs12AA { get; set; }
                    [JsonProperty(PropertyName = "DateOfFreshReg", Required = Required.Default)]
                    public string DateOfFreshReg { get; set; }
                    /// <summary>
                    /// Omits the fresh-registration date when it is null or "".
                    /// </summary>
                    public bool ShouldSerializeDateOfFreshReg()
                    { if (string.IsNullOrEmpty(this.DateOfFreshReg)) return false; else return true; }
                    /// <summary>
                    /// Whole block dropped when null. Inside it, only RegUnForeignContribution is
                    /// always written.
                    /// </summary>
                    [JsonProperty(PropertyName = "OtherDetailsFC", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFCJSon OtherDetailsFC { get; set; }
                    /// <summary>
                    /// Contribution-registration details. Three of the members are omitted when
                    /// empty or 0.
                    /// </summary>
                    public class OtherDetailsFCJSon
                    {
                        [JsonProperty(PropertyName = "RegUnForeignContribution", Required = Required.Default)]
                        public string RegUnForeignContribution { get; set; }
                        [JsonProperty(PropertyName = "RegistrationNo", Required = Required.Default)]
                        public string RegistrationNo { get; set; }
                        /// <summary>
                        /// Drops RegistrationNo when it is empty, so a block with only the flag
                        /// writes one key.
                        /// </summary>
                        public bool ShouldSerializeRegistrationNo()
                        { if (string.IsNullOrEmpty(this.RegistrationNo)) return false; else return true; }
                        [JsonProperty(PropertyName = "DateOfRegistration", Required = Required.Default)]
                        public string DateOfRegistration { get; set; }
                        /// <summary>
                        /// Omits the registration date for null or "".
                        /// </summary>
                        public bool ShouldSerializeDateOfRegistration()
                        { if (string.IsNullOrEmpty(this.DateOfRegistration)) return false; else return true; }
                        [JsonProperty(PropertyName = "AmtReceivedFromOutSideIndia", Required = Required.Default)]
                        public long AmtReceivedFromOutSideIndia { get; set; }
                        /// <summary>
                        /// The amount is a long and is omitted at 0. Receiving 150000 writes
                        /// "AmtReceivedFromOutSideIndia":150000.
                        /// </summary>
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia()
                        { if (this.AmtReceivedFromOutSideIndia == default(long)) return false; else return true; }
                        [JsonProperty(PropertyName = "PurposeOfReceivedAmt", Required = Required.Default)]
                        public string PurposeOfReceivedAmt { get; set; }
                        /// <summary>
                        /// Drops the purpose text when it is empty, whether or not an amount is
                        /// present.
                        /// </summary>
                        public bool ShouldSerializePurposeOfReceivedAmt()
                        { if (string.IsNullOrEmpty(this.PurposeOfReceivedAmt)) return false; else return true; }
                    }
                    /// <summary>
                    /// The last two members of this block are always written, as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "MarginalRateUs164", Required = Required.Default)]
                    public string MarginalRateUs164 { get; set; }
                    [JsonProperty(PropertyName = "FirstReturnFlag", Required = Required.Default)]
                    public string FirstReturnFlag { get; set; }
                }
                /// <summary>
                /// Always written. It is not linked to AuditDetails below, which is governed only
                /// by whether its list is null.
                /// </summary>
                [JsonProperty(PropertyName = "LiableSec44ABflg", Required = Required.Default)]
                public string LiableSec44ABflg { get; set; }
                /// <summary>
                /// Omitted when null; an empty list writes [].
                /// </summary>
                [JsonProperty(PropertyName = "AuditDetails", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                /// <summary>
                /// Audit row. AuditedSection and AuditFlag are always written, and the other nine
                /// strings each appear only when non-empty. A row with just those two set therefore
                /// serializes to two keys.
                /// </summary>
                public class AuditDetailsJSon
                {
                    [JsonProperty(PropertyName = "AuditedSection", Required = Required.Default)]
                    public string AuditedSection { get; set; }
                    [JsonProperty(PropertyName = "AuditFlag", Required = Required.Default)]
                    public string AuditFlag { get; set; }
                    [JsonProperty(PropertyName = "DateOfAudit", Required = Required.Default)]
                    public string DateOfAudit { get; set; }
                    /// <summary>
                    /// Drops DateOfAudit for null or "".
                    /// </summary>
                    public bool ShouldSerializeDateOfAudit()
                    { if (string.IsNullOrEmpty(this.DateOfAudit)) return false; else return true; }
                    [JsonProperty(PropertyName = "AuditorName", Required = Required.Default)]
                    public string AuditorName { get; set; }
                    /// <summary>
                    /// Omits the auditor name when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAuditorName()
                    { if (string.IsNullOrEmpty(this.AuditorName)) return false; else return true; }
                    [JsonProperty(PropertyName = "AuditorMemNo", Required = Required.Default)]
                    public string AuditorMemNo { get; set; }
                    /// <summary>
                    /// Drops the membership number when it is empty, independently of AuditorName.
                    /// </summary>
                    public bool ShouldSerializeAuditorMemNo()
                    { if (string.IsNullOrEmpty(this.AuditorMemNo)) return false; else return true; }
                    [JsonProperty(PropertyName = "AudFrmName", Required = Required.Default)]
                    public string AudFrmName { get; set; }
                    /// <summary>
                    /// Omits the firm name for null or "".
                    /// </summary>
                    public bool ShouldSerializeAudFrmName()
                    { if (string.IsNullOrEmpty(this.AudFrmName)) return false; else return true; }
                    [JsonProperty(PropertyName = "AudFrmPAN", Required = Required.Default)]
                    public string AudFrmPAN { get; set; }
                    /// <summary>
                    /// Drops the firm's PAN when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAudFrmPAN()
                    { if (string.IsNullOrEmpty(this.AudFrmPAN)) return false; else return true; }
                    [JsonProperty(PropertyName = "AudFrmAadhaar", Required = Required.Default)]
                    public string AudFrmAadhaar { get; set; }
                    /// <summary>
                    /// Omits the firm's Aadhaar when it is empty, checked separately from
                    /// AudFrmPAN.
                    /// </summary>
                    public bool ShouldSerializeAudFrmAadhaar()
                    { if (string.IsNullOrEmpty(this.AudFrmAadhaar)) return false; else return true; }
                    [JsonProperty(PropertyName = "AuditDate", Required = Required.Default)]
                    public string AuditDate { get; set; }
                    /// <summary>
                    /// AuditDate is a separate key from DateOfAudit, and each has its own emptiness
                    /// check.
                    /// </summary>
                    public bool ShouldSerializeAuditDate()
                    { if (string.IsNullOrEmpty(this.AuditDate)) return false; else return true; }
                    [JsonProperty(PropertyName = "AuditReportFurnishDate", Required = Required.Default)]
                    public string AuditReportFurnishDate { get; set; }
                    /// <summary>
                    /// Drops the report-furnishing date when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAuditReportFurnishDate()
                    { if (string.IsNullOrEmpty(this.AuditReportFurnishDate)) return false; else return true; }
                    [JsonProperty(PropertyName = "OtherSectionDesc", Required = Required.Default)]
                    public string OtherSectionDesc { get; set; }
                    /// <summary>
                    /// Omits the description when it is empty, so rows for listed sections need not
                    /// set it.
                    /// </summary>
                    public bool ShouldSerializeOtherSectionDesc()
                    { if (string.IsNullOrEmpty(this.OtherSectionDesc)) return false; else return true; }
                }
                /// <summary>
                /// Always written, even when the details list below is null.
                /// </summary>
                [JsonProperty(PropertyName = "LiableAnyOthThnINTActflg", Required = Required.Default)]
                public string LiableAnyOthThnINTActflg { get; set; }
                /// <summary>
                /// The list is left out when null and written as [] when empty.
                /// </summary>
                [JsonProperty(PropertyName = "LiableAnyOthThnINTActDetails", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJSon> LiableAnyOthThnINTActDetails { get; set; }
                /// <summary>
                /// AuditedAct and AuditedSection are always written. AuditedActOther and
                /// DateOfAudit are optional.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJSon
                {
                    [JsonProperty(PropertyName = "AuditedAct", Required = Required.Default)]
                    public string AuditedAct { get; set; }
                    [JsonProperty(PropertyName = "AuditedActOther", Required = Required.Default)]
                    public string AuditedActOther { get; set; }
                    /// <summary>
                    /// Drops AuditedActOther for null or "", so it appears only when the caller
                    /// fills it.
                    /// </summary>
                    public bool ShouldSerializeAuditedActOther()
                    { if (string.IsNullOrEmpty(this.AuditedActOther)) return false; else return true; }
                    [JsonProperty(PropertyName = "AuditedSection", Required = Required.Default)]
                    public string AuditedSection { get; set; }
                    [JsonProperty(PropertyName = "DateOfAudit", Required = Required.Default)]
                    public string DateOfAudit { get; set; }
                    /// <summary>
                    /// Omits the audit date when it is empty. This is a different type from
                    /// AuditDetailsJSon, so the two rows cannot be swapped.
                    /// </summary>
                    public bool ShouldSerializeDateOfAudit()
                    { if (string.IsNullOrEmpty(this.DateOfAudit)) return false; else return true; }
                }
                /// <summary>
                /// List of partners or members, dropped when null.
                /// </summary>
                [JsonProperty(PropertyName = "PartnerOrMemberInfo", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerOrMemberInfoJSon> PartnerOrMemberInfo { get; set; }
                /// <summary>
                /// Member row. Name and Status are always written; the address is dropped when
                /// null; share, PAN and Aadhaar are omitted when 0 or empty.
                /// </summary>
                public class PartnerOrMemberInfoJSon
                {
                    [JsonProperty(PropertyName = "PartnerOrMemberName", Required = Required.Default)]
                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore removes the address object when unset. ScheduleHP's
                    /// same-named address property lacks this rule.
                    /// </summary>
                    [JsonProperty(PropertyName = "AddressDetailWithZipCode", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJSon AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// Same JSON shape as the address class in ScheduleHP, but a separate nested
                    /// type. An instance of one cannot be assigned to the other.
                    /// </summary>
                    public class AddressDetailWithZipCodeJSon
                    {
                        [JsonProperty(PropertyName = "AddrDetail", Required = Required.Default)]
                        public string AddrDetail { get; set; }
                        [JsonProperty(PropertyName = "CityOrTownOrDistrict", Required = Required.Default)]
                        public string CityOrTownOrDistrict { get; set; }
                        [JsonProperty(PropertyName = "StateCode", Required = Required.Default)]
                        public string StateCode { get; set; }
                        /// <summary>
                        /// CountryCode here has no omission method, unlike the member address in
                        /// PartA_GEN1, so an unset value writes null.
                        /// </summary>
                        [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
                        public string CountryCode { get; set; }
                        [JsonProperty(PropertyName = "PinCode", Required = Required.Default)]
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode 0 is omitted; any non-zero int is written unquoted.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (this.PinCode == default(int)) return false; else return true; }
                        [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Drops ZipCode for null or "", independently of PinCode.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        { if (string.IsNullOrEmpty(this.ZipCode)) return false; else return true; }
                    }
                    /// <summary>
                    /// A double, so shares such as 33.33 are kept with their fraction.
                    /// </summary>
                    [JsonProperty(PropertyName = "SharePercentage", Required = Required.Default)]
                    public double SharePercentage { get; set; }
                    /// <summary>
                    /// Omits SharePercentage when it is exactly 0.0. A member with a 0.5 share
                    /// still gets the key.
                    /// </summary>
                    public bool ShouldSerializeSharePercentage()
                    { if (this.SharePercentage == default(double)) return false; else return true; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    /// <summary>
                    /// Drops PAN when it is empty, leaving AadhaarCardNo to stand alone if it is
                    /// set.
                    /// </summary>
                    public bool ShouldSerializePAN()
                    { if (string.IsNullOrEmpty(this.PAN)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarCardNo", Required = Required.Default)]
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Omits the Aadhaar number for null or "".
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true; }
                    /// <summary>
                    /// Always written, null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "Status", Required = Required.Default)]
                    public string Status { get; set; }
                }
            }
            /// <summary>
            /// Written even when null, since the property has no NullValueHandling.
            /// </summary>
            [JsonProperty(PropertyName = "PartA_139_8A", Required = Required.Default)]
            public PartA_139_8AJson PartA_139_8A { get; set; }
            /// <summary>
            /// Updated-return details. PAN and Name are always written; the two Aadhaar fields are
            /// optional; Applicable_139_8A, UpdatingInc and RetrntoRedCarriedFL are dropped when
            /// null. AssessmentYear starts as "2021".
            /// </summary>
            public class PartA_139_8AJson
            {
                /// <summary>
                /// Always written. Nothing here checks that it matches the PAN in PartA_GEN1.
                /// </summary>
                [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                public string PAN { get; set; }
                [JsonProperty(PropertyName = "Name", Required = Required.Default)]
                public string Name { get; set; }
                [JsonProperty(PropertyName = "AadhaarCardNo", Required = Required.Default)]
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Drops AadhaarCardNo when it is empty.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                { if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true; }
                [JsonProperty(PropertyName = "AadhaarEnrolmentId", Required = Required.Default)]
                public string AadhaarEnrolmentId { get; set; }
                /// <summary>
                /// Omits the enrolment id when it is empty, independently of AadhaarCardNo.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                { if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true; }
                /// <summary>
                /// Always written, unlike the similarly named key just below.
                /// </summary>
                [JsonProperty(PropertyName = "PreviouslyFiledForThisAY", Required = Required.Default)]
                public string PreviouslyFiledForThisAY { get; set; }
                [JsonProperty(PropertyName = "PreviouslyFiledForThisAY_139_8A", Required = Required.Default)]
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                /// <summary>
                /// Drops PreviouslyFiledForThisAY_139_8A when it is null or "".
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                { if (string.IsNullOrEmpty(this.PreviouslyFiledForThisAY_139_8A)) return false; else return true; }
                /// <summary>
                /// Entire block omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "Applicable_139_8A", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                /// <summary>
                /// Earlier-filing reference. ITRForm is optional; AcknowledgementNo and
                /// OrigRetFiledDate are always written once the block exists.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    [JsonProperty(PropertyName = "ITRForm", Required = Required.Default)]
                    public string ITRForm { get; set; }
                    /// <summary>
                    /// Omits ITRForm for null or "". The other two members are written even when
                    /// null.
                    /// </summary>
                    public bool ShouldSerializeITRForm()
                    { if (string.IsNullOrEmpty(this.ITRForm)) return false; else return true; }
                    [JsonProperty(PropertyName = "AcknowledgementNo", Required = Required.Default)]
                    public string AcknowledgementNo { get; set; }
                    [JsonProperty(PropertyName = "OrigRetFiledDate", Required = Required.Default)]
                    public string OrigRetFiledDate { get; set; }
                }
                /// <summary>
                /// LaidOutIn_139_8A and ITRFormUpdatingInc are always written.
                /// </summary>
                [JsonProperty(PropertyName = "LaidOutIn_139_8A", Required = Required.Default)]
                public string LaidOutIn_139_8A { get; set; }
                [JsonProperty(PropertyName = "ITRFormUpdatingInc", Required = Required.Default)]
                public string ITRFormUpdatingInc { get; set; }
                /// <summary>
                /// Dropped when null. Once set, its list has no null rule and is written as null if
                /// unassigned.
                /// </summary>
                [JsonProperty(PropertyName = "UpdatingInc", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                /// <summary>
                /// Wrapper around one list of reasons.
                /// </summary>
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// No NullValueHandling, so an UpdatingInc whose list was never assigned writes
                    /// "ReasonsForUpdatingIncDtls": null.
                    /// </summary>
                    [JsonProperty(PropertyName = "ReasonsForUpdatingIncDtls", Required = Required.Default)]
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    /// <summary>
                    /// Each reason is wrapped in its own object, so the JSON is an array of
                    /// {"ReasonsForUpdatingIncome": "..."} entries rather than an array of strings.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        [JsonProperty(PropertyName = "ReasonsForUpdatingIncome", Required = Required.Default)]
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }
                /// <summary>
                /// Always written, null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "UpdatedReturnDuringPeriod", Required = Required.Default)]
                public string UpdatedReturnDuringPeriod { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "RetrntoRedCarriedFL", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                /// <summary>
                /// UnabsorbedDepreciation is always written; UDYear is dropped when null.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    [JsonProperty(PropertyName = "UnabsorbedDepreciation", Required = Required.Default)]
                    public string UnabsorbedDepreciation { get; set; }
                    /// <summary>
                    /// Property-level Ignore removes UDYear when it is unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "UDYear", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    /// <summary>
                    /// Wrapper whose list of year rows has no null rule of its own.
                    /// </summary>
                    public class UDYearJson
                    {
                        [JsonProperty(PropertyName = "UnabsorbedDepreciationYearDtls", Required = Required.Default)]
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        /// <summary>
                        /// Year row. The year string is always written; the two return-file flags
                        /// appear only when non-empty.
                        /// </summary>
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            [JsonProperty(PropertyName = "UnabsorbedDepreciationYear", Required = Required.Default)]
                            public string UnabsorbedDepreciationYear { get; set; }
                            [JsonProperty(PropertyName = "RevisedReturnFile", Required = Required.Default)]
                            public string RevisedReturnFile { get; set; }
                            /// <summary>
                            /// Drops RevisedReturnFile for null or "".
                            /// </summary>
                            public bool ShouldSerializeRevisedReturnFile()
                            { if (string.IsNullOrEmpty(this.RevisedReturnFile)) return false; else return true; }
                            [JsonProperty(PropertyName = "UpdatedReturnFile", Required = Required.Default)]
                            public string UpdatedReturnFile { get; set; }
                            /// <summary>
                            /// Omits UpdatedReturnFile when it is empty, independently of
                            /// RevisedReturnFile.
                            /// </summary>
                            public bool ShouldSerializeUpdatedReturnFile()
                            { if (string.IsNullOrEmpty(this.UpdatedReturnFile)) return false; else return true; }
                        }
                    }
                }
                /// <summary>
                /// Initialized to "2021" when the object is constructed, so it is written even if
                /// the caller never assigns it. On read, Newtonsoft constructs the object first and
                /// overwrites this value only when the JSON has an "AssessmentYear" key, so a
                /// document without that key reads back as "2021". Assigning null writes
                /// "AssessmentYear": null, since there is no omission rule.
                /// </summary>
                [JsonProperty(PropertyName = "AssessmentYear", Required = Required.Default)]
                public string AssessmentYear { get; set; } = "2021";
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ITRScheduleI", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public ITRScheduleIJSon ITRScheduleI { get; set; }
            /// <summary>
            /// Accumulation schedule: a list of rows followed by six totals. All amounts are longs
            /// that are always written.
            /// </summary>
            public class ITRScheduleIJSon
            {
                /// <summary>
                /// No null rule of its own. Once ITRScheduleI exists, an unassigned row list is
                /// written as null.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleI", Required = Required.Default)]
                public List<ScheduleIJSon> ScheduleI { get; set; }
                /// <summary>
                /// Accumulation row. Only AccumulationPurpose can be omitted; every numeric member
                /// is written even when 0.
                /// </summary>
                public class ScheduleIJSon
                {
                    /// <summary>
                    /// The year is stored as a long and written as a bare number, not a string.
                    /// </summary>
                    [JsonProperty(PropertyName = "AccumlatedYear", Required = Required.Default)]
                    public long AccumlatedYear { get; set; }
                    [JsonProperty(PropertyName = "AmountAccumlated", Required = Required.Default)]
                    public long AmountAccumlated { get; set; }
                    [JsonProperty(PropertyName = "AccumulationPurpose", Required = Required.Default)]
                    public string AccumulationPurpose { get; set; }
                    /// <summary>
                    /// Drops AccumulationPurpose when it is null or "".
                    /// </summary>
                    public bool ShouldSerializeAccumulationPurpose()
                    { if (string.IsNullOrEmpty(this.AccumulationPurpose)) return false; else return true; }
                    [JsonProperty(PropertyName = "AmountAppliedPreviousYear", Required = Required.Default)]
                    public long AmountAppliedPreviousYear { get; set; }
                    [JsonProperty(PropertyName = "AmountInvested", Required = Required.Default)]
                    public long AmountInvested { get; set; }
                    [JsonProperty(PropertyName = "AmountAppliedDuringYear", Required = Required.Default)]
                    public long AmountAppliedDuringYear { get; set; }
                    /// <summary>
                    /// Stored, not derived. Nothing here subtracts the applied or invested amounts
                    /// to produce it.
                    /// </summary>
                    [JsonProperty(PropertyName = "BalanceAmount", Required = Required.Default)]
                    public long BalanceAmount { get; set; }
                    [JsonProperty(PropertyName = "AmountDeemedUs11", Required = Required.Default)]
                    public long AmountDeemedUs11 { get; set; }
                }
                /// <summary>
                /// None of these totals is summed from the rows. For example, rows with
                /// AmountAccumlated 500 and 300 leave TotAmountAccumlated at 0 unless the caller
                /// sets it to 800.
                /// </summary>
                [JsonProperty(PropertyName = "TotAmountAccumlated", Required = Required.Default)]
                public long TotAmountAccumlated { get; set; }
                [JsonProperty(PropertyName = "TotAmountAppliedPreviousYear", Required = Required.Default)]
                public long TotAmountAppliedPreviousYear { get; set; }
                [JsonProperty(PropertyName = "TotAmountInvested", Required = Required.Default)]
                public long TotAmountInvested { get; set; }
                [JsonProperty(PropertyName = "TotAmountAppliedDuringYear", Required = Required.Default)]
                public long TotAmountAppliedDuringYear { get; set; }
                [JsonProperty(PropertyName = "TotBalanceAmount", Required = Required.Default)]
                public long TotBalanceAmount { get; set; }
                [JsonProperty(PropertyName = "TotAmountDeemedUs11", Required = Required.Default)]
                public long TotAmountDeemedUs11 { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ITRScheduleJ", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleJJSon ITRScheduleJ { get; set; }
            /// <summary>
            /// Investment schedule. Two fund balances are always written, and four optional
            /// sub-blocks are each dropped when null.
            /// </summary>
            public class ITRScheduleJJSon
            {
                /// <summary>
                /// Both balances are longs without omission methods, so 0 is written.
                /// </summary>
                [JsonProperty(PropertyName = "BalanceCorpusFund", Required = Required.Default)]
                public long BalanceCorpusFund { get; set; }
                [JsonProperty(PropertyName = "BalanceNonCorpusFund", Required = Required.Default)]
                public long BalanceNonCorpusFund { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleJUs11_5", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs11_5JSon ScheduleJUs11_5 { get; set; }
                /// <summary>
                /// Investment list plus two totals. MaturityAmount is optional and
                /// TotalInvestmentAmt is not.
                /// </summary>
                public class ScheduleJUs11_5JSon
                {
                    /// <summary>
                    /// Dropped when null; an empty list writes [].
                    /// </summary>
                    [JsonProperty(PropertyName = "ScheduleJUs11_5Dtls", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJSon> ScheduleJUs11_5Dtls { get; set; }
                    /// <summary>
                    /// Investment row. Mode, investment date and amount are always written;
                    /// maturity date and amount appear only when set.
                    /// </summary>
                    public class ScheduleJUs11_5DtlsJSon
                    {
                        [JsonProperty(PropertyName = "ModeOfInvestment", Required = Required.Default)]
                        public string ModeOfInvestment { get; set; }
                        [JsonProperty(PropertyName = "DateOfInvestment", Required = Required.Default)]
                        public string DateOfInvestment { get; set; }
                        [JsonProperty(PropertyName = "DateOfMaturity", Required = Required.Default)]
                        public string DateOfMaturity { get; set; }
                        /// <summary>
                        /// Omits DateOfMaturity for null or "".
                        /// </summary>
                        public bool ShouldSerializeDateOfMaturity()
                        { if (string.IsNullOrEmpty(this.DateOfMaturity)) return false; else return true; }
                        [JsonProperty(PropertyName = "AmtOfInvestment", Required = Required.Default)]
                        public long AmtOfInvestment { get; set; }
                        [JsonProperty(PropertyName = "MaturityAmt", Required = Required.Default)]
                        public long MaturityAmt { get; set; }
                        /// <summary>
                        /// Drops MaturityAmt when it is 0, so an investment without a maturity
                        /// value has no such key.
                        /// </summary>
                        public bool ShouldSerializeMaturityAmt()
                        {
                            if (this.MaturityAmt == default(long)) return false; else return true;
                        }
                    }
                    /// <summary>
                    /// Always written. Nothing computes it from the rows' AmtOfInvestment values.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalInvestmentAmt", Required = Required.Default)]
                    public long TotalInvestmentAmt { get; set; }
                    [JsonProperty(PropertyName = "MaturityAmount", Required = Required.Default)]
                    public long MaturityAmount { get; set; }
                    /// <summary>
                    /// Omits the schedule-level MaturityAmount when it is 0, separately from each
                    /// row's MaturityAmt.
                    /// </summary>
                    public bool ShouldSerializeMaturityAmount()
                    {
                        if (this.MaturityAmount == default(long)) return false; else return true;
                    }
                }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleJUs13_3", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJUs13_3JSon ScheduleJUs13_3 { get; set; }
                /// <summary>
                /// Shareholding list plus three totals, all always written.
                /// </summary>
                public class ScheduleJUs13_3JSon
                {
                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "ScheduleJUs13_3Dtls", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJSon> ScheduleJUs13_3Dtls { get; set; }
                    /// <summary>
                    /// Holding row. Every member is always written, and PercentOfCapitalConcern is
                    /// a string, so it is written quoted, unlike the numeric members.
                    /// </summary>
                    public class ScheduleJUs13_3DtlsJSon
                    {
                        [JsonProperty(PropertyName = "NameAndAddress", Required = Required.Default)]
                        public string NameAndAddress { get; set; }
                        [JsonProperty(PropertyName = "ConcernIsCompany", Required = Required.Default)]
                        public string ConcernIsCompany { get; set; }
                        [JsonProperty(PropertyName = "NoOfSharesHeld", Required = Required.Default)]
                        public long NoOfSharesHeld { get; set; }
                        [JsonProperty(PropertyName = "ClassOfSharesHeld", Required = Required.Default)]
                        public string ClassOfSharesHeld { get; set; }
                        [JsonProperty(PropertyName = "NominalaValueOfInvestment", Required = Required.Default)]
                        public long NominalaValueOfInvestment { get; set; }
                        [JsonProperty(PropertyName = "IncFromInvestment", Required = Required.Default)]
                        public long IncFromInvestment { get; set; }
                        /// <summary>
                        /// A string, so a value like "12.5" keeps its exact text and is not
                        /// rounded.
                        /// </summary>
                        [JsonProperty(PropertyName = "PercentOfCapitalConcern", Required = Required.Default)]
                        public string PercentOfCapitalConcern { get; set; }
                    }
                    /// <summary>
                    /// Totals are independent of the rows, and no code here adds up NoOfSharesHeld
                    /// or the values.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalNoOfShares", Required = Required.Default)]
                    public long TotalNoOfShares { get; set; }
                    [JsonProperty(PropertyName = "TotalValueOfInvestment", Required = Required.Default)]
                    public long TotalValueOfInvestment { get; set; }
                    [JsonProperty(PropertyName = "TotalIncFromInvestment", Required = Required.Default)]
                    public long TotalIncFromInvestment { get; set; }
                }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleJOtherInvstmts", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJSon ScheduleJOtherInvstmts { get; set; }
                /// <summary>
                /// Like ScheduleJUs13_3JSon but with no income or percentage columns and two totals
                /// instead of three.
                /// </summary>
                public class ScheduleJOtherInvstmtsJSon
                {
                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "ScheduleJOtherInvstmtsDtls", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJSon> ScheduleJOtherInvstmtsDtls { get; set; }
                    /// <summary>
                    /// Distinct type from the row in ScheduleJUs13_3, even though both share five
                    /// keys. Copying between them needs a member-by-member transfer.
                    /// </summary>
                    public class ScheduleJOtherInvstmtsDtlsJSon
                    {
                        [JsonProperty(PropertyName = "NameAndAddress", Required = Required.Default)]
                        public string NameAndAddress { get; set; }
                        [JsonProperty(PropertyName = "ConcernIsCompany", Required = Required.Default)]
                        public string ConcernIsCompany { get; set; }
                        [JsonProperty(PropertyName = "NoOfSharesHeld", Required = Required.Default)]
                        public long NoOfSharesHeld { get; set; }
                        [JsonProperty(PropertyName = "ClassOfSharesHeld", Required = Required.Default)]
                        public string ClassOfSharesHeld { get; set; }
                        [JsonProperty(PropertyName = "NominalaValueOfInvestment", Required = Required.Default)]
                        public long NominalaValueOfInvestment { get; set; }
                    }
                    /// <summary>
                    /// Both totals are always written and not derived from the rows.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalNoOfShares", Required = Required.Default)]
                    public long TotalNoOfShares { get; set; }
                    [JsonProperty(PropertyName = "TotalValueOfInvestment", Required = Required.Default)]
                    public long TotalValueOfInvestment { get; set; }
                }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleJVoluntaryContribution", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJSon ScheduleJVoluntaryContribution { get; set; }
                /// <summary>
                /// Contribution list plus four totals.
                /// </summary>
                public class ScheduleJVoluntaryContributionJSon
                {
                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "ScheduleJVoluntaryContributionDtls", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJSon> ScheduleJVoluntaryContributionDtls { get; set; }
                    /// <summary>
                    /// Contribution row. All five members are always written, 0 included.
                    /// </summary>
                    public class ScheduleJVoluntaryContributionDtlsJSon
                    {
                        [JsonProperty(PropertyName = "NameAndAddress", Required = Required.Default)]
                        public string NameAndAddress { get; set; }
                        [JsonProperty(PropertyName = "ValueOfContribution", Required = Required.Default)]
                        public long ValueOfContribution { get; set; }
                        [JsonProperty(PropertyName = "ValueOfContributionObj", Required = Required.Default)]
                        public long ValueOfContributionObj { get; set; }
                        [JsonProperty(PropertyName = "AmtInvestedUs11", Required = Required.Default)]
                        public long AmtInvestedUs11 { get; set; }
                        [JsonProperty(PropertyName = "BalIncUs11", Required = Required.Default)]
                        public long BalIncUs11 { get; set; }
                    }
                    /// <summary>
                    /// None of the four totals is computed from the rows. Each holds whatever the
                    /// caller stores.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalValueOfContribution", Required = Required.Default)]
                    public long TotalValueOfContribution { get; set; }
                    [JsonProperty(PropertyName = "TotalValOfContrbnAppdTwrdsObj", Required = Required.Default)]
                    public long TotalValOfContrbnAppdTwrdsObj { get; set; }
                    [JsonProperty(PropertyName = "TotalAmtInvestedUs11", Required = Required.Default)]
                    public long TotalAmtInvestedUs11 { get; set; }
                    [JsonProperty(PropertyName = "TotalBalIncUs11", Required = Required.Default)]
                    public long TotalBalIncUs11 { get; set; }
                }
            }
            /// <summary>
            /// No NullValueHandling, so this schedule is written as null when unset, unlike most
            /// schedules around it.
            /// </summary>
            [JsonProperty(PropertyName = "ITRScheduleK", Required = Required.Default)]
            public ITRScheduleKJSon ITRScheduleK { get; set; }
            /// <summary>
            /// Four person lists, each dropped when null. Their row types differ only in which
            /// identifiers can be omitted.
            /// </summary>
            public class ITRScheduleKJSon
            {
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "AuthorFounderDtlsIfAlive", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<AuthorFounderDtlsIfAliveJSon> AuthorFounderDtlsIfAlive { get; set; }
                /// <summary>
                /// Name and Address are always written; PAN, Aadhaar and enrolment id are each
                /// optional.
                /// </summary>
                public class AuthorFounderDtlsIfAliveJSon
                {
                    [JsonProperty(PropertyName = "Name", Required = Required.Default)]
                    public string Name { get; set; }
                    [JsonProperty(PropertyName = "Address", Required = Required.Default)]
                    public string Address { get; set; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    /// <summary>
                    /// Drops PAN for null or "".
                    /// </summary>
                    public bool ShouldSerializePAN()
                    { if (string.IsNullOrEmpty(this.PAN)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarCardNo", Required = Required.Default)]
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Omits AadhaarCardNo when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarEnrolmentId", Required = Required.Default)]
                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Drops the enrolment id when it is empty, independently of the Aadhaar
                    /// number.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    { if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true; }
                }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "TrusteeManagerDuringPY", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<TrusteeManagerDuringPYJSon> TrusteeManagerDuringPY { get; set; }
                /// <summary>
                /// Unlike the other three person rows here, PAN has no omission method in this
                /// type, so a trustee without a PAN writes "PAN": null.
                /// </summary>
                public class TrusteeManagerDuringPYJSon
                {
                    [JsonProperty(PropertyName = "Name", Required = Required.Default)]
                    public string Name { get; set; }
                    [JsonProperty(PropertyName = "Address", Required = Required.Default)]
                    public string Address { get; set; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    [JsonProperty(PropertyName = "AadhaarCardNo", Required = Required.Default)]
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Omits the trustee's Aadhaar when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarEnrolmentId", Required = Required.Default)]
                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Drops the enrolment id for null or "".
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    { if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true; }
                }
                /// <summary>
                /// Dropped when null.
                /// </summary>
                [JsonProperty(PropertyName = "ContributionUs13_3bDtls", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionUs13_3bDtlsJSon> ContributionUs13_3bDtls { get; set; }
                /// <summary>
                /// Same rules as the founder row: PAN and both Aadhaar fields are optional, while
                /// Name and Address are not.
                /// </summary>
                public class ContributionUs13_3bDtlsJSon
                {
                    [JsonProperty(PropertyName = "Name", Required = Required.Default)]
                    public string Name { get; set; }
                    [JsonProperty(PropertyName = "Address", Required = Required.Default)]
                    public string Address { get; set; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    /// <summary>
                    /// Omits PAN when it is empty.
                    /// </summary>
                    public bool ShouldSerializePAN()
                    { if (string.IsNullOrEmpty(this.PAN)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarCardNo", Required = Required.Default)]
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Drops AadhaarCardNo for null or "".
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarEnrolmentId", Required = Required.Default)]
                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Omits the enrolment id when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    { if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true; }
                }
                /// <summary>
                /// Dropped when null.
                /// </summary>
                [JsonProperty(PropertyName = "ContributionHUFDtls", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionHUFDtlsJSon> ContributionHUFDtls { get; set; }
                /// <summary>
                /// Separate type with the same shape and rules as ContributionUs13_3bDtlsJSon.
                /// </summary>
                public class ContributionHUFDtlsJSon
                {
                    [JsonProperty(PropertyName = "Name", Required = Required.Default)]
                    public string Name { get; set; }
                    [JsonProperty(PropertyName = "Address", Required = Required.Default)]
                    public string Address { get; set; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    /// <summary>
                    /// Drops PAN when it is empty.
                    /// </summary>
                    public bool ShouldSerializePAN()
                    { if (string.IsNullOrEmpty(this.PAN)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarCardNo", Required = Required.Default)]
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Omits AadhaarCardNo for null or "".
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    { if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true; }
                    [JsonProperty(PropertyName = "AadhaarEnrolmentId", Required = Required.Default)]
                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Drops the enrolment id when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    { if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleLA", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleLAJSon ScheduleLA { get; set; }
            /// <summary>
            /// Books and audit questions. VoluntaryContributionElecBond and SubmissionDate are
            /// optional, AuditDetailsSchLA is dropped when null, and the other strings are always
            /// written.
            /// </summary>
            public class ScheduleLAJSon
            {
                [JsonProperty(PropertyName = "BooksOfAccMaintained", Required = Required.Default)]
                public string BooksOfAccMaintained { get; set; }
                [JsonProperty(PropertyName = "VoluntaryContribution", Required = Required.Default)]
                public string VoluntaryContribution { get; set; }
                [JsonProperty(PropertyName = "VoluntaryContributionElecBond", Required = Required.Default)]
                public string VoluntaryContributionElecBond { get; set; }
                /// <summary>
                /// Omits the electoral-bond answer when it is empty.
                /// </summary>
                public bool ShouldSerializeVoluntaryContributionElecBond()
                { if (string.IsNullOrEmpty(this.VoluntaryContributionElecBond)) return false; else return true; }
                [JsonProperty(PropertyName = "AccountsAudited", Required = Required.Default)]
                public string AccountsAudited { get; set; }
                /// <summary>
                /// Property-level Ignore removes the audit block when it is null.
                /// </summary>
                [JsonProperty(PropertyName = "AuditDetailsSchLA", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJSon AuditDetailsSchLA { get; set; }
                /// <summary>
                /// Unlike AuditDetailsJSon in PartA_GEN2, none of these eight strings has an
                /// omission rule. An unset member is written as null here rather than dropped.
                /// </summary>
                public class AuditDetailsSchLAJSon
                {
                    [JsonProperty(PropertyName = "DateOfAudit", Required = Required.Default)]
                    public string DateOfAudit { get; set; }
                    [JsonProperty(PropertyName = "AuditorName", Required = Required.Default)]
                    public string AuditorName { get; set; }
                    [JsonProperty(PropertyName = "AuditorMemNo", Required = Required.Default)]
                    public string AuditorMemNo { get; set; }
                    [JsonProperty(PropertyName = "AudFrmName", Required = Required.Default)]
                    public string AudFrmName { get; set; }
                    /// <summary>
                    /// AudFrmRegNo exists only in this audit type, not in AuditDetailsJSon.
                    /// </summary>
                    [JsonProperty(PropertyName = "AudFrmRegNo", Required = Required.Default)]
                    public string AudFrmRegNo { get; set; }
                    [JsonProperty(PropertyName = "AudFrmPAN", Required = Required.Default)]
                    public string AudFrmPAN { get; set; }
                    [JsonProperty(PropertyName = "AudFrmAadhaar", Required = Required.Default)]
                    public string AudFrmAadhaar { get; set; }
                    [JsonProperty(PropertyName = "AuditDate", Required = Required.Default)]
                    public string AuditDate { get; set; }
                }
                /// <summary>
                /// DonExceElectoralBond and ReportUs29 are always written.
                /// </summary>
                [JsonProperty(PropertyName = "DonExceElectoralBond", Required = Required.Default)]
                public string DonExceElectoralBond { get; set; }
                [JsonProperty(PropertyName = "ReportUs29", Required = Required.Default)]
                public string ReportUs29 { get; set; }
                [JsonProperty(PropertyName = "SubmissionDate", Required = Required.Default)]
                public string SubmissionDate { get; set; }
                /// <summary>
                /// Drops SubmissionDate for null or "".
                /// </summary>
                public bool ShouldSerializeSubmissionDate()
                { if (string.IsNullOrEmpty(this.SubmissionDate)) return false; else return true; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleET", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleETJSon ScheduleET { get; set; }
            /// <summary>
            /// Similar questions to ScheduleLA. Only AuditReportDate is optional, and
            /// VoluntaryContributionDtls is written even when null.
            /// </summary>
            public class ScheduleETJSon
            {
                [JsonProperty(PropertyName = "BooksOfAccMaintained", Required = Required.Default)]
                public string BooksOfAccMaintained { get; set; }
                [JsonProperty(PropertyName = "VoluntaryContribution", Required = Required.Default)]
                public string VoluntaryContribution { get; set; }
                [JsonProperty(PropertyName = "RecordsMaintainedWithPAN", Required = Required.Default)]
                public string RecordsMaintainedWithPAN { get; set; }
                [JsonProperty(PropertyName = "AccountsAudited", Required = Required.Default)]
                public string AccountsAudited { get; set; }
                [JsonProperty(PropertyName = "AuditReportDate", Required = Required.Default)]
                public string AuditReportDate { get; set; }
                /// <summary>
                /// Omits the audit report date when it is empty.
                /// </summary>
                public bool ShouldSerializeAuditReportDate()
                { if (string.IsNullOrEmpty(this.AuditReportDate)) return false; else return true; }
                [JsonProperty(PropertyName = "ReportAsPerRule17CA", Required = Required.Default)]
                public string ReportAsPerRule17CA { get; set; }
                /// <summary>
                /// No NullValueHandling, so an unset details block is written as null.
                /// </summary>
                [JsonProperty(PropertyName = "VoluntaryContributionDtls", Required = Required.Default)]
                public VoluntaryContributionDtlsJSon VoluntaryContributionDtls { get; set; }
                /// <summary>
                /// Eight longs, all always written. Balances and totals are stored as given:
                /// OpeningBalance 100 plus contributions 50 does not fill
                /// TotalAfterVoluntaryContribution with 150 unless the caller does so.
                /// </summary>
                public class VoluntaryContributionDtlsJSon
                {
                    [JsonProperty(PropertyName = "OpeningBalance", Required = Required.Default)]
                    public long OpeningBalance { get; set; }
                    [JsonProperty(PropertyName = "VoluntaryContributionDuringYr", Required = Required.Default)]
                    public long VoluntaryContributionDuringYr { get; set; }
                    [JsonProperty(PropertyName = "TotalAfterVoluntaryContribution", Required = Required.Default)]
                    public long TotalAfterVoluntaryContribution { get; set; }
                    [JsonProperty(PropertyName = "AmtDistToPoliticalParties", Required = Required.Default)]
                    public long AmtDistToPoliticalParties { get; set; }
                    [JsonProperty(PropertyName = "AmtSpentOnManagingAffairs", Required = Required.Default)]
                    public long AmtSpentOnManagingAffairs { get; set; }
                    [JsonProperty(PropertyName = "Total", Required = Required.Default)]
                    public long Total { get; set; }
                    [JsonProperty(PropertyName = "TotAmtExeUndSec13B", Required = Required.Default)]
                    public long TotAmtExeUndSec13B { get; set; }
                    [JsonProperty(PropertyName = "ClosingBalance", Required = Required.Default)]
                    public long ClosingBalance { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleVC", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVCJSon ScheduleVC { get; set; }
            /// <summary>
            /// Contribution summary split into Local, Foreign and AnonymousDonations blocks plus
            /// one total. None of the blocks is dropped when null.
            /// </summary>
            public class ScheduleVCJSon
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "Local", Required = Required.Default)]
                public LocalJSon Local { get; set; }
                /// <summary>
                /// Seven longs, all written even when 0.
                /// </summary>
                public class LocalJSon
                {
                    [JsonProperty(PropertyName = "CorpusFundDonation", Required = Required.Default)]
                    public long CorpusFundDonation { get; set; }
                    [JsonProperty(PropertyName = "GrantsReceivedFormGovt", Required = Required.Default)]
                    public long GrantsReceivedFormGovt { get; set; }
                    [JsonProperty(PropertyName = "GrantsReceivedFromCompanie", Required = Required.Default)]
                    public long GrantsReceivedFromCompanie { get; set; }
                    [JsonProperty(PropertyName = "OtherSpecificGrants", Required = Required.Default)]
                    public long OtherSpecificGrants { get; set; }
                    [JsonProperty(PropertyName = "OtherDonation", Required = Required.Default)]
                    public long OtherDonation { get; set; }
                    /// <summary>
                    /// A stored figure; nothing here adds the grant and donation amounts into it.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalOtherThanCorpusFund", Required = Required.Default)]
                    public long TotalOtherThanCorpusFund { get; set; }
                    [JsonProperty(PropertyName = "VoluntaryContribution", Required = Required.Default)]
                    public long VoluntaryContribution { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "Foreign", Required = Required.Default)]
                public ForeignJSon Foreign { get; set; }
                /// <summary>
                /// Three longs, always written.
                /// </summary>
                public class ForeignJSon
                {
                    [JsonProperty(PropertyName = "CorpusFundDonation", Required = Required.Default)]
                    public long CorpusFundDonation { get; set; }
                    [JsonProperty(PropertyName = "OtherThanCorpusFund", Required = Required.Default)]
                    public long OtherThanCorpusFund { get; set; }
                    [JsonProperty(PropertyName = "ForeignContribution", Required = Required.Default)]
                    public long ForeignContribution { get; set; }
                }
                /// <summary>
                /// Independent of the Local and Foreign blocks, so it holds whatever is assigned.
                /// </summary>
                [JsonProperty(PropertyName = "TotalContribution", Required = Required.Default)]
                public long TotalContribution { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "AnonymousDonations", Required = Required.Default)]
                public AnonymousDonationsJSon AnonymousDonations { get; set; }
                /// <summary>
                /// Three longs with no omission rules.
                /// </summary>
                public class AnonymousDonationsJSon
                {
                    [JsonProperty(PropertyName = "AggregateAnonymousDonations", Required = Required.Default)]
                    public long AggregateAnonymousDonations { get; set; }
                    [JsonProperty(PropertyName = "TotalDonationsReceived", Required = Required.Default)]
                    public long TotalDonationsReceived { get; set; }
                    [JsonProperty(PropertyName = "AnonymousDonations115BBC", Required = Required.Default)]
                    public long AnonymousDonations115BBC { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleAI", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAIJSon ScheduleAI { get; set; }
            /// <summary>
            /// Income summary of longs, always written, plus an optional other-income list. Both
            /// totals are stored values, not sums.
            /// </summary>
            public class ScheduleAIJSon
            {
                [JsonProperty(PropertyName = "RecptMainObj", Required = Required.Default)]
                public long RecptMainObj { get; set; }
                [JsonProperty(PropertyName = "RecptsIncidentalObj", Required = Required.Default)]
                public long RecptsIncidentalObj { get; set; }
                [JsonProperty(PropertyName = "Rent", Required = Required.Default)]
                public long Rent { get; set; }
                [JsonProperty(PropertyName = "Commission", Required = Required.Default)]
                public long Commission { get; set; }
                [JsonProperty(PropertyName = "DividendIncome", Required = Required.Default)]
                public long DividendIncome { get; set; }
                [JsonProperty(PropertyName = "InterestIncome", Required = Required.Default)]
                public long InterestIncome { get; set; }
                [JsonProperty(PropertyName = "AgricultureIncome", Required = Required.Default)]
                public long AgricultureIncome { get; set; }
                [JsonProperty(PropertyName = "NetConsdrnTrnsfrCapAsst", Required = Required.Default)]
                public long NetConsdrnTrnsfrCapAsst { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "OthersInc", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// Wrapper whose row type is nested inside it. That row type is unrelated to the
                /// same-named ones in ScheduleER, ScheduleEC and ScheduleOS.
                /// </summary>
                public class OthersIncJSon
                {
                    /// <summary>
                    /// No null rule of its own, so an unassigned list is written as null once
                    /// OthersInc exists.
                    /// </summary>
                    [JsonProperty(PropertyName = "OthersIncDtls", Required = Required.Default)]
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                    /// <summary>
                    /// Row with a description and an amount, both always written.
                    /// </summary>
                    public class OthersIncDtlsJSon
                    {
                        [JsonProperty(PropertyName = "OthNatOfInc", Required = Required.Default)]
                        public string OthNatOfInc { get; set; }
                        [JsonProperty(PropertyName = "OthAmount", Required = Required.Default)]
                        public long OthAmount { get; set; }
                    }
                }
                [JsonProperty(PropertyName = "PassThroughIncome", Required = Required.Default)]
                public long PassThroughIncome { get; set; }
                /// <summary>
                /// TotalofOtherIncomes and TotalofAggregateIncomes are not computed from the fields
                /// above.
                /// </summary>
                [JsonProperty(PropertyName = "TotalofOtherIncomes", Required = Required.Default)]
                public long TotalofOtherIncomes { get; set; }
                [JsonProperty(PropertyName = "TotalofAggregateIncomes", Required = Required.Default)]
                public long TotalofAggregateIncomes { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleER", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleERJSon ScheduleER { get; set; }
            /// <summary>
            /// Expense schedule with three rules. Every amount from Rent through TotalA is omitted
            /// when 0. The amounts from DisallowableExpenditure onward are always written, except
            /// IncDeemdPrcdngYr, EarlierYrIncUpto15Per and BorrowedFund, which are omitted at 0. An
            /// instance with only Rent = 1000 set therefore writes Rent and all the always-written
            /// keys, but none of the other zero-tested ones.
            /// </summary>
            public class ScheduleERJSon
            {
                [JsonProperty(PropertyName = "Rent", Required = Required.Default)]
                public long Rent { get; set; }
                /// <summary>
                /// Rent 0 omits the key, and Rent 1000 writes "Rent":1000.
                /// </summary>
                public bool ShouldSerializeRent()
                { if (this.Rent == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "Repair", Required = Required.Default)]
                public long Repair { get; set; }
                /// <summary>
                /// Drops Repair when it is 0.
                /// </summary>
                public bool ShouldSerializeRepair()
                { if (this.Repair == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "Compensation", Required = Required.Default)]
                public long Compensation { get; set; }
                /// <summary>
                /// Omits Compensation at 0.
                /// </summary>
                public bool ShouldSerializeCompensation()
                { if (this.Compensation == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "Insurance", Required = Required.Default)]
                public long Insurance { get; set; }
                /// <summary>
                /// Drops Insurance when it is 0.
                /// </summary>
                public bool ShouldSerializeInsurance()
                { if (this.Insurance == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "WorkStafWelfareExp", Required = Required.Default)]
                public long WorkStafWelfareExp { get; set; }
                /// <summary>
                /// Omits the welfare expense when it is 0.
                /// </summary>
                public bool ShouldSerializeWorkStafWelfareExp()
                { if (this.WorkStafWelfareExp == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "EntertainHospit", Required = Required.Default)]
                public long EntertainHospit { get; set; }
                /// <summary>
                /// Drops EntertainHospit at 0.
                /// </summary>
                public bool ShouldSerializeEntertainHospit()
                { if (this.EntertainHospit == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "Advertisement", Required = Required.Default)]
                public long Advertisement { get; set; }
                /// <summary>
                /// Omits Advertisement when it is 0.
                /// </summary>
                public bool ShouldSerializeAdvertisement()
                { if (this.Advertisement == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "PrfnlCsulncyFee", Required = Required.Default)]
                public long PrfnlCsulncyFee { get; set; }
                /// <summary>
                /// Drops the professional fee when it is 0.
                /// </summary>
                public bool ShouldSerializePrfnlCsulncyFee()
                { if (this.PrfnlCsulncyFee == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "CovncTrvlExp", Required = Required.Default)]
                public long CovncTrvlExp { get; set; }
                /// <summary>
                /// Omits the travel expense at 0.
                /// </summary>
                public bool ShouldSerializeCovncTrvlExp()
                { if (this.CovncTrvlExp == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "RemunerationToTrustee", Required = Required.Default)]
                public long RemunerationToTrustee { get; set; }
                /// <summary>
                /// Drops RemunerationToTrustee when it is 0.
                /// </summary>
                public bool ShouldSerializeRemunerationToTrustee()
                { if (this.RemunerationToTrustee == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "RatesTaxPaidPayGovt", Required = Required.Default)]
                public long RatesTaxPaidPayGovt { get; set; }
                /// <summary>
                /// Omits RatesTaxPaidPayGovt at 0.
                /// </summary>
                public bool ShouldSerializeRatesTaxPaidPayGovt()
                { if (this.RatesTaxPaidPayGovt == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "Interest", Required = Required.Default)]
                public long Interest { get; set; }
                /// <summary>
                /// Drops Interest when it is 0.
                /// </summary>
                public bool ShouldSerializeInterest()
                { if (this.Interest == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "AuditFee", Required = Required.Default)]
                public long AuditFee { get; set; }
                /// <summary>
                /// Omits AuditFee when it is 0.
                /// </summary>
                public bool ShouldSerializeAuditFee()
                { if (this.AuditFee == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "DepAmoztion", Required = Required.Default)]
                public long DepAmoztion { get; set; }
                /// <summary>
                /// Drops DepAmoztion at 0.
                /// </summary>
                public bool ShouldSerializeDepAmoztion()
                { if (this.DepAmoztion == default(long)) return false; else return true; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "OtherExpenses", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                public OtherExpensesJSon OtherExpenses { get; set; }
                /// <summary>
                /// Has no nested row type of its own. Its list uses
                /// ScheduleERJSon.OthersIncDtlsJSon, declared further down, so it shares that row
                /// type with OthersInc in this schedule, and rows can move between the two lists.
                /// </summary>
                public class OtherExpensesJSon
                {
                    /// <summary>
                    /// The JSON key under OtherExpenses is "OthersIncDtls", the same key name used
                    /// under OthersInc.
                    /// </summary>
                    [JsonProperty(PropertyName = "OthersIncDtls", Required = Required.Default)]
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                }
                [JsonProperty(PropertyName = "TotothRevExp", Required = Required.Default)]
                public long TotothRevExp { get; set; }
                /// <summary>
                /// Omits TotothRevExp when it is 0. The value is not computed from the
                /// OtherExpenses rows.
                /// </summary>
                public bool ShouldSerializeTotothRevExp()
                { if (this.TotothRevExp == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "TotalA", Required = Required.Default)]
                public long TotalA { get; set; }
                /// <summary>
                /// Drops TotalA when it is 0. Nothing sums the expense lines into it.
                /// </summary>
                public bool ShouldSerializeTotalA()
                { if (this.TotalA == default(long)) return false; else return true; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "ExpOnObjOfTrustInstn", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public ExpOnObjOfTrustInstnJSon ExpOnObjOfTrustInstn { get; set; }
                /// <summary>
                /// Nine application amounts and TotalB, all always written.
                /// </summary>
                public class ExpOnObjOfTrustInstnJSon
                {
                    [JsonProperty(PropertyName = "OtherThanCorpus", Required = Required.Default)]
                    public long OtherThanCorpus { get; set; }
                    [JsonProperty(PropertyName = "Religious", Required = Required.Default)]
                    public long Religious { get; set; }
                    [JsonProperty(PropertyName = "ReliefOfPoor", Required = Required.Default)]
                    public long ReliefOfPoor { get; set; }
                    [JsonProperty(PropertyName = "Educational", Required = Required.Default)]
                    public long Educational { get; set; }
                    [JsonProperty(PropertyName = "Yoga", Required = Required.Default)]
                    public long Yoga { get; set; }
                    [JsonProperty(PropertyName = "MedicalRelief", Required = Required.Default)]
                    public long MedicalRelief { get; set; }
                    [JsonProperty(PropertyName = "PreservationOfEnvrmnt", Required = Required.Default)]
                    public long PreservationOfEnvrmnt { get; set; }
                    [JsonProperty(PropertyName = "PreservationOfMonumentsEtc", Required = Required.Default)]
                    public long PreservationOfMonumentsEtc { get; set; }
                    [JsonProperty(PropertyName = "GeneralPublicUtility", Required = Required.Default)]
                    public long GeneralPublicUtility { get; set; }
                    /// <summary>
                    /// Stored, not computed from the nine amounts above.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalB", Required = Required.Default)]
                    public long TotalB { get; set; }
                }
                /// <summary>
                /// From here on, the disallowance amounts are written even when 0.
                /// </summary>
                [JsonProperty(PropertyName = "DisallowableExpenditure", Required = Required.Default)]
                public long DisallowableExpenditure { get; set; }
                [JsonProperty(PropertyName = "BadDebts", Required = Required.Default)]
                public long BadDebts { get; set; }
                [JsonProperty(PropertyName = "Provisions", Required = Required.Default)]
                public long Provisions { get; set; }
                [JsonProperty(PropertyName = "DonFormingPartCorpusFund", Required = Required.Default)]
                public long DonFormingPartCorpusFund { get; set; }
                [JsonProperty(PropertyName = "AnyOthrDisallowableExpenditure", Required = Required.Default)]
                public long AnyOthrDisallowableExpenditure { get; set; }
                [JsonProperty(PropertyName = "TotRevExp", Required = Required.Default)]
                public long TotRevExp { get; set; }
                [JsonProperty(PropertyName = "IncDerFrmPrprty", Required = Required.Default)]
                public long IncDerFrmPrprty { get; set; }
                [JsonProperty(PropertyName = "IncDeemdPrcdngYr", Required = Required.Default)]
                public long IncDeemdPrcdngYr { get; set; }
                /// <summary>
                /// Omits IncDeemdPrcdngYr at 0, unlike the always-written IncDerFrmPrprty just
                /// before it.
                /// </summary>
                public bool ShouldSerializeIncDeemdPrcdngYr()
                { if (this.IncDeemdPrcdngYr == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "EarlierYrIncUpto15Per", Required = Required.Default)]
                public long EarlierYrIncUpto15Per { get; set; }
                /// <summary>
                /// Drops EarlierYrIncUpto15Per when it is 0.
                /// </summary>
                public bool ShouldSerializeEarlierYrIncUpto15Per()
                { if (this.EarlierYrIncUpto15Per == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "BorrowedFund", Required = Required.Default)]
                public long BorrowedFund { get; set; }
                /// <summary>
                /// Omits BorrowedFund at 0.
                /// </summary>
                public bool ShouldSerializeBorrowedFund()
                { if (this.BorrowedFund == default(long)) return false; else return true; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "OthersInc", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// Wrapper that shares its row type with OtherExpensesJSon above.
                /// </summary>
                public class OthersIncJSon
                {
                    [JsonProperty(PropertyName = "OthersIncDtls", Required = Required.Default)]
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                }
                /// <summary>
                /// Declared directly in ScheduleERJSon rather than inside OthersIncJSon. Both
                /// OthersIncJSon and OtherExpensesJSon resolve the name OthersIncDtlsJSon to this
                /// class.
                /// </summary>
                public class OthersIncDtlsJSon
                {
                    [JsonProperty(PropertyName = "OthNatOfInc", Required = Required.Default)]
                    public string OthNatOfInc { get; set; }
                    [JsonProperty(PropertyName = "OthAmount", Required = Required.Default)]
                    public long OthAmount { get; set; }
                }
                /// <summary>
                /// ExpTotal and TotAmtAppDrngYrRevAcc are always written and not derived here.
                /// </summary>
                [JsonProperty(PropertyName = "ExpTotal", Required = Required.Default)]
                public long ExpTotal { get; set; }
                [JsonProperty(PropertyName = "TotAmtAppDrngYrRevAcc", Required = Required.Default)]
                public long TotAmtAppDrngYrRevAcc { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleEC", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleECJSon ScheduleEC { get; set; }
            /// <summary>
            /// Capital-expense schedule. No member has a ShouldSerialize method, so every long is
            /// written, 0 included. Its two lists each use their own nested row type.
            /// </summary>
            public class ScheduleECJSon
            {
                [JsonProperty(PropertyName = "AddCapWork", Required = Required.Default)]
                public long AddCapWork { get; set; }
                [JsonProperty(PropertyName = "AcqtFixAsst", Required = Required.Default)]
                public long AcqtFixAsst { get; set; }
                [JsonProperty(PropertyName = "Exetnus111A", Required = Required.Default)]
                public long Exetnus111A { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "OtherCapitalExp", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                public OtherCapitalExpJSon OtherCapitalExp { get; set; }
                /// <summary>
                /// Declares its own OthersIncDtlsJSon. Unlike in ScheduleER, it is not the same
                /// type as the row under OthersInc in this schedule.
                /// </summary>
                public class OtherCapitalExpJSon
                {
                    [JsonProperty(PropertyName = "OthersIncDtls", Required = Required.Default)]
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                    /// <summary>
                    /// Row with a description and an amount, always written.
                    /// </summary>
                    public class OthersIncDtlsJSon
                    {
                        [JsonProperty(PropertyName = "OthNatOfInc", Required = Required.Default)]
                        public string OthNatOfInc { get; set; }
                        [JsonProperty(PropertyName = "OthAmount", Required = Required.Default)]
                        public long OthAmount { get; set; }
                    }
                }
                /// <summary>
                /// TotofOthCapExp and TotofCapExp are stored as given.
                /// </summary>
                [JsonProperty(PropertyName = "TotofOthCapExp", Required = Required.Default)]
                public long TotofOthCapExp { get; set; }
                [JsonProperty(PropertyName = "TotofCapExp", Required = Required.Default)]
                public long TotofCapExp { get; set; }
                [JsonProperty(PropertyName = "IncDerFrmPrprty", Required = Required.Default)]
                public long IncDerFrmPrprty { get; set; }
                [JsonProperty(PropertyName = "IncDeemdPrcdngYr", Required = Required.Default)]
                public long IncDeemdPrcdngYr { get; set; }
                [JsonProperty(PropertyName = "EarlierYrIncUpto15Per", Required = Required.Default)]
                public long EarlierYrIncUpto15Per { get; set; }
                [JsonProperty(PropertyName = "BorrowedFund", Required = Required.Default)]
                public long BorrowedFund { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "OthersInc", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// A second wrapper with its own nested row type, same JSON shape as the one in
                /// OtherCapitalExp.
                /// </summary>
                public class OthersIncJSon
                {
                    [JsonProperty(PropertyName = "OthersIncDtls", Required = Required.Default)]
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                    /// <summary>
                    /// Distinct from OtherCapitalExpJSon.OthersIncDtlsJSon even though the keys
                    /// match, so an instance of one cannot be added to the other's list.
                    /// </summary>
                    public class OthersIncDtlsJSon
                    {
                        [JsonProperty(PropertyName = "OthNatOfInc", Required = Required.Default)]
                        public string OthNatOfInc { get; set; }
                        [JsonProperty(PropertyName = "OthAmount", Required = Required.Default)]
                        public long OthAmount { get; set; }
                    }
                }
                /// <summary>
                /// Always written. Nothing sums the OthersInc rows into it.
                /// </summary>
                [JsonProperty(PropertyName = "TotOthInc", Required = Required.Default)]
                public long TotOthInc { get; set; }
                [JsonProperty(PropertyName = "TotAmtAppDrngYrCapAcc", Required = Required.Default)]
                public long TotAmtAppDrngYrCapAcc { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleIE_I", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IJSon ScheduleIE_I { get; set; }
            /// <summary>
            /// Three longs with no omission rules.
            /// </summary>
            public class ScheduleIE_IJSon
            {
                [JsonProperty(PropertyName = "TotRcptVoluntaryContr", Required = Required.Default)]
                public long TotRcptVoluntaryContr { get; set; }
                [JsonProperty(PropertyName = "AppIncTwrdsObjInstn", Required = Required.Default)]
                public long AppIncTwrdsObjInstn { get; set; }
                [JsonProperty(PropertyName = "AccmltnOfInc", Required = Required.Default)]
                public long AccmltnOfInc { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleIE_II", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIJSon ScheduleIE_II { get; set; }
            /// <summary>
            /// Same first three members as ScheduleIE_IJSon, plus a flag and four income heads that
            /// are omitted at 0. For example, IncomeFromHP = 0 and IncomeFromBP = 2500 writes
            /// IncomeFromBP and not IncomeFromHP.
            /// </summary>
            public class ScheduleIE_IIJSon
            {
                [JsonProperty(PropertyName = "TotRcptVoluntaryContr", Required = Required.Default)]
                public long TotRcptVoluntaryContr { get; set; }
                [JsonProperty(PropertyName = "AppIncTwrdsObjInstn", Required = Required.Default)]
                public long AppIncTwrdsObjInstn { get; set; }
                [JsonProperty(PropertyName = "AccmltnOfInc", Required = Required.Default)]
                public long AccmltnOfInc { get; set; }
                /// <summary>
                /// Always written. It is not linked to the four income amounts below.
                /// </summary>
                [JsonProperty(PropertyName = "AnyIncomeTaxable", Required = Required.Default)]
                public string AnyIncomeTaxable { get; set; }
                [JsonProperty(PropertyName = "IncomeFromHP", Required = Required.Default)]
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Omits IncomeFromHP at 0.
                /// </summary>
                public bool ShouldSerializeIncomeFromHP()
                { if (this.IncomeFromHP == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "IncomeFromBP", Required = Required.Default)]
                public long IncomeFromBP { get; set; }
                /// <summary>
                /// Drops IncomeFromBP when it is 0.
                /// </summary>
                public bool ShouldSerializeIncomeFromBP()
                { if (this.IncomeFromBP == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "IncomeFromCG", Required = Required.Default)]
                public long IncomeFromCG { get; set; }
                /// <summary>
                /// Omits IncomeFromCG when it is 0.
                /// </summary>
                public bool ShouldSerializeIncomeFromCG()
                { if (this.IncomeFromCG == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "IncomeFromOS", Required = Required.Default)]
                public long IncomeFromOS { get; set; }
                /// <summary>
                /// Drops IncomeFromOS at 0.
                /// </summary>
                public bool ShouldSerializeIncomeFromOS()
                { if (this.IncomeFromOS == default(long)) return false; else return true; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleIE_III", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIIJSon ScheduleIE_III { get; set; }
            /// <summary>
            /// Wrapper around a list of institution rows.
            /// </summary>
            public class ScheduleIE_IIIJSon
            {
                /// <summary>
                /// No null rule of its own, so an unassigned list is written as null once the
                /// schedule exists.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleIEIIIDtls", Required = Required.Default)]
                public List<ScheduleIEIIIDtlsJSon> ScheduleIEIIIDtls { get; set; }
                /// <summary>
                /// Institution row. Two address parts are optional, and everything else is always
                /// written. PinCode here is a long with no omission rule, so 0 is written.
                /// </summary>
                public class ScheduleIEIIIDtlsJSon
                {
                    [JsonProperty(PropertyName = "ObjectiveOfInstitution", Required = Required.Default)]
                    public string ObjectiveOfInstitution { get; set; }
                    [JsonProperty(PropertyName = "FlatDoorBlockNumber", Required = Required.Default)]
                    public string FlatDoorBlockNumber { get; set; }
                    [JsonProperty(PropertyName = "PremisesBuildingName", Required = Required.Default)]
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Drops PremisesBuildingName for null or "".
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    { if (string.IsNullOrEmpty(this.PremisesBuildingName)) return false; else return true; }
                    [JsonProperty(PropertyName = "RoadStreetPostOffice", Required = Required.Default)]
                    public string RoadStreetPostOffice { get; set; }
                    /// <summary>
                    /// Omits the street field when it is empty.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    { if (string.IsNullOrEmpty(this.RoadStreetPostOffice)) return false; else return true; }
                    [JsonProperty(PropertyName = "AreaLocality", Required = Required.Default)]
                    public string AreaLocality { get; set; }
                    [JsonProperty(PropertyName = "TownCityDistrict", Required = Required.Default)]
                    public string TownCityDistrict { get; set; }
                    [JsonProperty(PropertyName = "StateCode", Required = Required.Default)]
                    public string StateCode { get; set; }
                    /// <summary>
                    /// A long in this row but an int in ScheduleIEIVDtlsJSon. Copying a pin code
                    /// from this row to that one needs an explicit cast.
                    /// </summary>
                    [JsonProperty(PropertyName = "PinCode", Required = Required.Default)]
                    public long PinCode { get; set; }
                    [JsonProperty(PropertyName = "TotRcptVoluntaryContr", Required = Required.Default)]
                    public long TotRcptVoluntaryContr { get; set; }
                    [JsonProperty(PropertyName = "GovtGrants", Required = Required.Default)]
                    public long GovtGrants { get; set; }
                    /// <summary>
                    /// AmountAppliedObj and BalanceAccumulated are stored figures; nothing here
                    /// subtracts one from the receipts.
                    /// </summary>
                    [JsonProperty(PropertyName = "AmountAppliedObj", Required = Required.Default)]
                    public long AmountAppliedObj { get; set; }
                    [JsonProperty(PropertyName = "BalanceAccumulated", Required = Required.Default)]
                    public long BalanceAccumulated { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleIE_IV", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IVJSon ScheduleIE_IV { get; set; }
            /// <summary>
            /// Wrapper around a list of institution rows, like ScheduleIE_III.
            /// </summary>
            public class ScheduleIE_IVJSon
            {
                [JsonProperty(PropertyName = "ScheduleIEIVDtls", Required = Required.Default)]
                public List<ScheduleIEIVDtlsJSon> ScheduleIEIVDtls { get; set; }
                /// <summary>
                /// Same address rules as ScheduleIEIIIDtlsJSon, but with GrossAnnualReceipts in
                /// place of the contribution and grant amounts.
                /// </summary>
                public class ScheduleIEIVDtlsJSon
                {
                    [JsonProperty(PropertyName = "ObjectiveOfInstitution", Required = Required.Default)]
                    public string ObjectiveOfInstitution { get; set; }
                    [JsonProperty(PropertyName = "FlatDoorBlockNumber", Required = Required.Default)]
                    public string FlatDoorBlockNumber { get; set; }
                    [JsonProperty(PropertyName = "PremisesBuildingName", Required = Required.Default)]
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Drops PremisesBuildingName when it is empty.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    { if (string.IsNullOrEmpty(this.PremisesBuildingName)) return false; else return true; }
                    [JsonProperty(PropertyName = "RoadStreetPostOffice", Required = Required.Default)]
                    public string RoadStreetPostOffice { get; set; }
                    /// <summary>
                    /// Omits RoadStreetPostOffice for null or "".
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    { if (string.IsNullOrEmpty(this.RoadStreetPostOffice)) return false; else return true; }
                    [JsonProperty(PropertyName = "AreaLocality", Required = Required.Default)]
                    public string AreaLocality { get; set; }
                    [JsonProperty(PropertyName = "TownCityDistrict", Required = Required.Default)]
                    public string TownCityDistrict { get; set; }
                    [JsonProperty(PropertyName = "StateCode", Required = Required.Default)]
                    public string StateCode { get; set; }
                    /// <summary>
                    /// An int with no omission method, so an unset pin code is written as 0.
                    /// </summary>
                    [JsonProperty(PropertyName = "PinCode", Required = Required.Default)]
                    public int PinCode { get; set; }
                    [JsonProperty(PropertyName = "GrossAnnualReceipts", Required = Required.Default)]
                    public long GrossAnnualReceipts { get; set; }
                    [JsonProperty(PropertyName = "AmountAppliedObj", Required = Required.Default)]
                    public long AmountAppliedObj { get; set; }
                    [JsonProperty(PropertyName = "BalanceAccumulated", Required = Required.Default)]
                    public long BalanceAccumulated { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleHP", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleHPJSon ScheduleHP { get; set; }
            /// <summary>
            /// Property list plus two totals, both always written.
            /// </summary>
            public class ScheduleHPJSon
            {
                /// <summary>
                /// No NullValueHandling, so an unassigned list is written as null.
                /// </summary>
                [JsonProperty(PropertyName = "PropertyDetails", Required = Required.Default)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }
                /// <summary>
                /// Property row. The address and Rentdetails are written even when null; CoOwners
                /// and TenantDetails are dropped when null.
                /// </summary>
                public class PropertyDetailsJSon
                {
                    /// <summary>
                    /// Serial number held as an int and always written. Nothing here assigns or
                    /// checks it.
                    /// </summary>
                    [JsonProperty(PropertyName = "HPSNo", Required = Required.Default)]
                    public int HPSNo { get; set; }
                    /// <summary>
                    /// Unlike the member address in PartA_GEN2, this property has no
                    /// NullValueHandling, so a null address is written as null.
                    /// </summary>
                    [JsonProperty(PropertyName = "AddressDetailWithZipCode", Required = Required.Default)]
                    public AddressDetailWithZipCodeJSon AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// Separate type from PartnerOrMemberInfoJSon.AddressDetailWithZipCodeJSon,
                    /// though the keys and rules match.
                    /// </summary>
                    public class AddressDetailWithZipCodeJSon
                    {
                        [JsonProperty(PropertyName = "AddrDetail", Required = Required.Default)]
                        public string AddrDetail { get; set; }
                        [JsonProperty(PropertyName = "CityOrTownOrDistrict", Required = Required.Default)]
                        public string CityOrTownOrDistrict { get; set; }
                        [JsonProperty(PropertyName = "StateCode", Required = Required.Default)]
                        public string StateCode { get; set; }
                        [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
                        public string CountryCode { get; set; }
                        [JsonProperty(PropertyName = "PinCode", Required = Required.Default)]
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode 0 is omitted; a non-zero int is written.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (this.PinCode == default(int)) return false; else return true; }
                        [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Drops ZipCode for null or "".
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        { if (string.IsNullOrEmpty(this.ZipCode)) return false; else return true; }
                    }
                    /// <summary>
                    /// PropertyOwner and PropCoOwnedFlg are always written.
                    /// </summary>
                    [JsonProperty(PropertyName = "PropertyOwner", Required = Required.Default)]
                    public string PropertyOwner { get; set; }
                    [JsonProperty(PropertyName = "PropCoOwnedFlg", Required = Required.Default)]
                    public string PropCoOwnedFlg { get; set; }
                    [JsonProperty(PropertyName = "AssessePercentShareProp", Required = Required.Default)]
                    public double AssessePercentShareProp { get; set; }
                    /// <summary>
                    /// Omits the owner's share when it is exactly 0.0, so a value of 50.0 is
                    /// written and an unset one is not.
                    /// </summary>
                    public bool ShouldSerializeAssessePercentShareProp()
                    { if (this.AssessePercentShareProp == default(double)) return false; else return true; }
                    /// <summary>
                    /// Dropped when null. Nothing ties the list to PropCoOwnedFlg.
                    /// </summary>
                    [JsonProperty(PropertyName = "CoOwners", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJSon> CoOwners { get; set; }
                    /// <summary>
                    /// Co-owner row. The serial number and name are always written; PAN, Aadhaar
                    /// and share are optional.
                    /// </summary>
                    public class CoOwnersJSon
                    {
                        [JsonProperty(PropertyName = "CoOwnersSNo", Required = Required.Default)]
                        public int CoOwnersSNo { get; set; }
                        [JsonProperty(PropertyName = "NameCoOwner", Required = Required.Default)]
                        public string NameCoOwner { get; set; }
                        [JsonProperty(PropertyName = "PAN_CoOwner", Required = Required.Default)]
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Drops PAN_CoOwner when it is empty.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        { if (string.IsNullOrEmpty(this.PAN_CoOwner)) return false; else return true; }
                        [JsonProperty(PropertyName = "Aadhaar_CoOwner", Required = Required.Default)]
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Omits Aadhaar_CoOwner for null or "".
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        { if (string.IsNullOrEmpty(this.Aadhaar_CoOwner)) return false; else return true; }
                        [JsonProperty(PropertyName = "PercentShareProperty", Required = Required.Default)]
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Drops the co-owner share at 0.0. Nothing here checks that the shares add
                        /// up to 100.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        { if (this.PercentShareProperty == default(double)) return false; else return true; }
                    }
                    /// <summary>
                    /// Always written. Nothing ties it to TenantDetails below.
                    /// </summary>
                    [JsonProperty(PropertyName = "ifLetOut", Required = Required.Default)]
                    public string ifLetOut { get; set; }
                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "TenantDetails", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJSon> TenantDetails { get; set; }
                    /// <summary>
                    /// Tenant row. The serial number and name are always written; the three
                    /// identifier fields are each optional.
                    /// </summary>
                    public class TenantDetailsJSon
                    {
                        [JsonProperty(PropertyName = "TenantSNo", Required = Required.Default)]
                        public int TenantSNo { get; set; }
                        [JsonProperty(PropertyName = "NameofTenant", Required = Required.Default)]
                        public string NameofTenant { get; set; }
                        [JsonProperty(PropertyName = "PANofTenant", Required = Required.Default)]
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Omits PANofTenant when it is empty.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        { if (string.IsNullOrEmpty(this.PANofTenant)) return false; else return true; }
                        [JsonProperty(PropertyName = "AadhaarofTenant", Required = Required.Default)]
                        public string AadhaarofTenant { get; set; }
                        /// <summary>
                        /// Drops AadhaarofTenant for null or "".
                        /// </summary>
                        public bool ShouldSerializeAadhaarofTenant()
                        { if (string.IsNullOrEmpty(this.AadhaarofTenant)) return false; else return true; }
                        [JsonProperty(PropertyName = "PANTANofTenant", Required = Required.Default)]
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// Omits PANTANofTenant when it is empty, independently of the other two
                        /// identifiers.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        { if (string.IsNullOrEmpty(this.PANTANofTenant)) return false; else return true; }
                    }
                    /// <summary>
                    /// Written as null when unset, because the property has no NullValueHandling.
                    /// </summary>
                    [JsonProperty(PropertyName = "Rentdetails", Required = Required.Default)]
                    public RentdetailsJSon Rentdetails { get; set; }
                    /// <summary>
                    /// Rent computation block. Every long except ArrearsUnrealizedRentRcvd is
                    /// always written, and none is derived here. Setting BalanceALV to 100000
                    /// leaves ThirtyPercentOfBalance at 0 until the caller sets it to 30000.
                    /// </summary>
                    public class RentdetailsJSon
                    {
                        [JsonProperty(PropertyName = "AnnualLetableValue", Required = Required.Default)]
                        public long AnnualLetableValue { get; set; }
                        [JsonProperty(PropertyName = "RentNotRealized", Required = Required.Default)]
                        public long RentNotRealized { get; set; }
                        [JsonProperty(PropertyName = "LocalTaxes", Required = Required.Default)]
                        public long LocalTaxes { get; set; }
                        [JsonProperty(PropertyName = "TotalUnrealizedAndTax", Required = Required.Default)]
                        public long TotalUnrealizedAndTax { get; set; }
                        [JsonProperty(PropertyName = "BalanceALV", Required = Required.Default)]
                        public long BalanceALV { get; set; }
                        [JsonProperty(PropertyName = "ThirtyPercentOfBalance", Required = Required.Default)]
                        public long ThirtyPercentOfBalance { get; set; }
                        [JsonProperty(PropertyName = "IntOnBorwCap", Required = Required.Default)]
                        public long IntOnBorwCap { get; set; }
                        [JsonProperty(PropertyName = "TotalDeduct", Required = Required.Default)]
                        public long TotalDeduct { get; set; }
                        [JsonProperty(PropertyName = "ArrearsUnrealizedRentRcvd", Required = Required.Default)]
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Omits the arrears amount at 0, the only optional member of this block.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        { if (this.ArrearsUnrealizedRentRcvd == default(long)) return false; else return true; }
                        [JsonProperty(PropertyName = "IncomeOfHP", Required = Required.Default)]
                        public long IncomeOfHP { get; set; }
                    }
                }
                /// <summary>
                /// The key text is exactly "PassThroghIncome". Changing the attribute string
                /// changes the key written and the key read.
                /// </summary>
                [JsonProperty(PropertyName = "PassThroghIncome", Required = Required.Default)]
                public long PassThroghIncome { get; set; }
                /// <summary>
                /// Always written and not summed from the property rows.
                /// </summary>
                [JsonProperty(PropertyName = "TotalIncomeChargeableUnHP", Required = Required.Default)]
                public long TotalIncomeChargeableUnHP { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleCG", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCGJSon ScheduleCG { get; set; }
            /// <summary>
            /// Capital-gains schedule with short-term and long-term blocks plus an overall figure.
            /// No member has an omission rule, so every long is written.
            /// </summary>
            public class ScheduleCGJSon
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "ShortTermCapGain", Required = Required.Default)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                /// <summary>
                /// Two asset blocks, each written even when null, followed by four long figures.
                /// </summary>
                public class ShortTermCapGainJSon
                {
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "OtherAsset111AApplicable", Required = Required.Default)]
                    public OtherAsset111AApplicableJSon OtherAsset111AApplicable { get; set; }
                    /// <summary>
                    /// Consideration, a deduction block, and three balance figures.
                    /// </summary>
                    public class OtherAsset111AApplicableJSon
                    {
                        [JsonProperty(PropertyName = "FullConsideration", Required = Required.Default)]
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// Each asset block declares its own DeductSec48JSon, so the four deduction
                        /// types in this schedule are separate classes.
                        /// </summary>
                        [JsonProperty(PropertyName = "DeductSec48", Required = Required.Default)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        /// <summary>
                        /// Three cost figures and their total, all always written.
                        /// </summary>
                        public class DeductSec48JSon
                        {
                            [JsonProperty(PropertyName = "AquisitCost", Required = Required.Default)]
                            public long AquisitCost { get; set; }
                            [JsonProperty(PropertyName = "ImproveCost", Required = Required.Default)]
                            public long ImproveCost { get; set; }
                            [JsonProperty(PropertyName = "ExpOnTrans", Required = Required.Default)]
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// Stored, not summed from the three costs.
                            /// </summary>
                            [JsonProperty(PropertyName = "TotalDedn", Required = Required.Default)]
                            public long TotalDedn { get; set; }
                        }
                        [JsonProperty(PropertyName = "BalanceCG", Required = Required.Default)]
                        public long BalanceCG { get; set; }
                        [JsonProperty(PropertyName = "LossSec94of7Or94of8", Required = Required.Default)]
                        public long LossSec94of7Or94of8 { get; set; }
                        /// <summary>
                        /// The key here is "BalCG", while the sibling block OtherAsset uses
                        /// "BalSCG" for its final balance.
                        /// </summary>
                        [JsonProperty(PropertyName = "BalCG", Required = Required.Default)]
                        public long BalCG { get; set; }
                    }
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "OtherAsset", Required = Required.Default)]
                    public OtherassetJSon OtherAsset { get; set; }
                    /// <summary>
                    /// Adds four consideration breakdown figures before FullConsideration. Nothing
                    /// derives FullConsideration from them.
                    /// </summary>
                    public class OtherassetJSon
                    {
                        [JsonProperty(PropertyName = "FullValueConsdRecvUnqshr", Required = Required.Default)]
                        public long FullValueConsdRecvUnqshr { get; set; }
                        [JsonProperty(PropertyName = "FairMrktValueUnqshr", Required = Required.Default)]
                        public long FairMrktValueUnqshr { get; set; }
                        [JsonProperty(PropertyName = "FullValueConsdSec50CA", Required = Required.Default)]
                        public long FullValueConsdSec50CA { get; set; }
                        [JsonProperty(PropertyName = "FullValueConsdOthUnqshr", Required = Required.Default)]
                        public long FullValueConsdOthUnqshr { get; set; }
                        [JsonProperty(PropertyName = "FullConsideration", Required = Required.Default)]
                        public long FullConsideration { get; set; }
                        [JsonProperty(PropertyName = "DeductSec48", Required = Required.Default)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        /// <summary>
                        /// Same keys as the deduction block in OtherAsset111AApplicable, but a
                        /// separate type.
                        /// </summary>
                        public class DeductSec48JSon
                        {
                            [JsonProperty(PropertyName = "AquisitCost", Required = Required.Default)]
                            public long AquisitCost { get; set; }
                            [JsonProperty(PropertyName = "ImproveCost", Required = Required.Default)]
                            public long ImproveCost { get; set; }
                            [JsonProperty(PropertyName = "ExpOnTrans", Required = Required.Default)]
                            public long ExpOnTrans { get; set; }
                            [JsonProperty(PropertyName = "TotalDedn", Required = Required.Default)]
                            public long TotalDedn { get; set; }
                        }
                        [JsonProperty(PropertyName = "BalanceCG", Required = Required.Default)]
                        public long BalanceCG { get; set; }
                        [JsonProperty(PropertyName = "LossSec94of7Or94of8", Required = Required.Default)]
                        public long LossSec94of7Or94of8 { get; set; }
                        /// <summary>
                        /// Final balance key for this block, spelled "BalSCG".
                        /// </summary>
                        [JsonProperty(PropertyName = "BalSCG", Required = Required.Default)]
                        public long BalSCG { get; set; }
                    }
                    /// <summary>
                    /// The remaining short-term figures are plain longs, always written.
                    /// </summary>
                    [JsonProperty(PropertyName = "DeemedSTCGDeprAsset", Required = Required.Default)]
                    public long DeemedSTCGDeprAsset { get; set; }
                    [JsonProperty(PropertyName = "PassThrIncNatureSTCGTotal", Required = Required.Default)]
                    public long PassThrIncNatureSTCGTotal { get; set; }
                    [JsonProperty(PropertyName = "PassThrIncNatureSTCG15Per", Required = Required.Default)]
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    [JsonProperty(PropertyName = "PassThrIncNatureSTCGAppRate", Required = Required.Default)]
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// Stored as given; it is not the sum of the blocks above.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalSTCG", Required = Required.Default)]
                    public long TotalSTCG { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "LongTermCapGain", Required = Required.Default)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }
                /// <summary>
                /// One asset block, a list of asset rows, a single-value block and four long
                /// figures.
                /// </summary>
                public class LongTermCapGainJSon
                {
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "OtherAssetNoProviso112", Required = Required.Default)]
                    public OtherAssetNoProviso112JSon OtherAssetNoProviso112 { get; set; }
                    /// <summary>
                    /// Same consideration breakdown as OtherassetJSon, with an indexed-cost
                    /// deduction block.
                    /// </summary>
                    public class OtherAssetNoProviso112JSon
                    {
                        [JsonProperty(PropertyName = "FullValueConsdRecvUnqshr", Required = Required.Default)]
                        public long FullValueConsdRecvUnqshr { get; set; }
                        [JsonProperty(PropertyName = "FairMrktValueUnqshr", Required = Required.Default)]
                        public long FairMrktValueUnqshr { get; set; }
                        [JsonProperty(PropertyName = "FullValueConsdSec50CA", Required = Required.Default)]
                        public long FullValueConsdSec50CA { get; set; }
                        [JsonProperty(PropertyName = "FullValueConsdOthUnqshr", Required = Required.Default)]
                        public long FullValueConsdOthUnqshr { get; set; }
                        [JsonProperty(PropertyName = "FullConsideration", Required = Required.Default)]
                        public long FullConsideration { get; set; }
                        [JsonProperty(PropertyName = "DeductSec48", Required = Required.Default)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        /// <summary>
                        /// Uses the keys AquisitCostIndexed and ImproveCostIndexed rather than the
                        /// plain cost keys used in the short-term blocks.
                        /// </summary>
                        public class DeductSec48JSon
                        {
                            [JsonProperty(PropertyName = "AquisitCostIndexed", Required = Required.Default)]
                            public long AquisitCostIndexed { get; set; }
                            [JsonProperty(PropertyName = "ImproveCostIndexed", Required = Required.Default)]
                            public long ImproveCostIndexed { get; set; }
                            [JsonProperty(PropertyName = "ExpOnTrans", Required = Required.Default)]
                            public long ExpOnTrans { get; set; }
                            [JsonProperty(PropertyName = "TotalDedn", Required = Required.Default)]
                            public long TotalDedn { get; set; }
                        }
                        [JsonProperty(PropertyName = "BalanceCG", Required = Required.Default)]
                        public long BalanceCG { get; set; }
                        /// <summary>
                        /// Final balance key for this block, spelled "BalLTCGNo112".
                        /// </summary>
                        [JsonProperty(PropertyName = "BalLTCGNo112", Required = Required.Default)]
                        public long BalLTCGNo112 { get; set; }
                    }
                    /// <summary>
                    /// No NullValueHandling, so an unassigned list is written as null rather than
                    /// being dropped.
                    /// </summary>
                    [JsonProperty(PropertyName = "AssetProvisoUs112_112A", Required = Required.Default)]
                    public List<AssetProvisoUs112_112AJSon> AssetProvisoUs112_112A { get; set; }
                    /// <summary>
                    /// Row with a string selector, consideration, a deduction block and a balance.
                    /// </summary>
                    public class AssetProvisoUs112_112AJSon
                    {
                        [JsonProperty(PropertyName = "AsstProvisoUndrSec112", Required = Required.Default)]
                        public string AsstProvisoUndrSec112 { get; set; }
                        [JsonProperty(PropertyName = "FullConsideration", Required = Required.Default)]
                        public long FullConsideration { get; set; }
                        [JsonProperty(PropertyName = "DeductSec48", Required = Required.Default)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        /// <summary>
                        /// Uses the keys AquisitCostNoIndex and ImproveCostNoIndex, a third naming
                        /// of the cost keys in this schedule.
                        /// </summary>
                        public class DeductSec48JSon
                        {
                            [JsonProperty(PropertyName = "AquisitCostNoIndex", Required = Required.Default)]
                            public long AquisitCostNoIndex { get; set; }
                            [JsonProperty(PropertyName = "ImproveCostNoIndex", Required = Required.Default)]
                            public long ImproveCostNoIndex { get; set; }
                            [JsonProperty(PropertyName = "ExpOnTrans", Required = Required.Default)]
                            public long ExpOnTrans { get; set; }
                            [JsonProperty(PropertyName = "TotalDedn", Required = Required.Default)]
                            public long TotalDedn { get; set; }
                        }
                        [JsonProperty(PropertyName = "BalanceCG", Required = Required.Default)]
                        public long BalanceCG { get; set; }
                    }
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "OtherAssetProviso112", Required = Required.Default)]
                    public OtherAssetProviso112JSon OtherAssetProviso112 { get; set; }
                    /// <summary>
                    /// Wrapper with one long member.
                    /// </summary>
                    public class OtherAssetProviso112JSon
                    {
                        [JsonProperty(PropertyName = "BalLTCG112", Required = Required.Default)]
                        public long BalLTCG112 { get; set; }
                    }
                    [JsonProperty(PropertyName = "PassThrIncNatureLTCGTotal", Required = Required.Default)]
                    public long PassThrIncNatureLTCGTotal { get; set; }
                    [JsonProperty(PropertyName = "PassThrIncNatureLTCG10Per", Required = Required.Default)]
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    [JsonProperty(PropertyName = "PassThrIncNatureLTCG20Per", Required = Required.Default)]
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    /// <summary>
                    /// Stored as given, not summed.
                    /// </summary>
                    [JsonProperty(PropertyName = "TotalLTCG", Required = Required.Default)]
                    public long TotalLTCG { get; set; }
                }
                /// <summary>
                /// Always written, not derived from TotalSTCG or TotalLTCG.
                /// </summary>
                [JsonProperty(PropertyName = "IncChargeableHeadCapGain", Required = Required.Default)]
                public long IncChargeableHeadCapGain { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleOS", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOSJSon ScheduleOS { get; set; }
            /// <summary>
            /// Other-sources schedule: a large income block, a total, a block for a second income
            /// type, a total, three dated breakdowns and one more total.
            /// </summary>
            public class ScheduleOSJSon
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "IncOthThanOwnRaceHorse", Required = Required.Default)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// Mostly always-written longs. OthersInc, OthersGrossDtls, PTIOthersGrossDtls and
                /// IncChargblSplRateOS are dropped when null.
                /// </summary>
                public class IncOthThanOwnRaceHorseJSon
                {
                    [JsonProperty(PropertyName = "GrossIncChrgblTaxAtAppRate", Required = Required.Default)]
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    [JsonProperty(PropertyName = "DividendGross", Required = Required.Default)]
                    public long DividendGross { get; set; }
                    [JsonProperty(PropertyName = "DividendOthThan22e", Required = Required.Default)]
                    public long DividendOthThan22e { get; set; }
                    [JsonProperty(PropertyName = "Dividend22e", Required = Required.Default)]
                    public long Dividend22e { get; set; }
                    [JsonProperty(PropertyName = "InterestGross", Required = Required.Default)]
                    public long InterestGross { get; set; }
                    [JsonProperty(PropertyName = "IntrstFrmSavingBank", Required = Required.Default)]
                    public long IntrstFrmSavingBank { get; set; }
                    [JsonProperty(PropertyName = "IntrstFrmTermDeposit", Required = Required.Default)]
                    public long IntrstFrmTermDeposit { get; set; }
                    [JsonProperty(PropertyName = "IntrstFrmIncmTaxRefund", Required = Required.Default)]
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    [JsonProperty(PropertyName = "NatofPassThrghIncome", Required = Required.Default)]
                    public long NatofPassThrghIncome { get; set; }
                    [JsonProperty(PropertyName = "IntrstFrmOthers", Required = Required.Default)]
                    public long IntrstFrmOthers { get; set; }
                    [JsonProperty(PropertyName = "RentFromMachPlantBldgs", Required = Required.Default)]
                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// Tot562x and the five figures after it are stored independently, and nothing
                    /// sums them.
                    /// </summary>
                    [JsonProperty(PropertyName = "Tot562x", Required = Required.Default)]
                    public long Tot562x { get; set; }
                    [JsonProperty(PropertyName = "Aggrtvaluewithoutcons562x", Required = Required.Default)]
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    [JsonProperty(PropertyName = "Immovpropwithoutcons562x", Required = Required.Default)]
                    public long Immovpropwithoutcons562x { get; set; }
                    [JsonProperty(PropertyName = "Immovpropinadeqcons562x", Required = Required.Default)]
                    public long Immovpropinadeqcons562x { get; set; }
                    [JsonProperty(PropertyName = "Anyotherpropwithoutcons562x", Required = Required.Default)]
                    public long Anyotherpropwithoutcons562x { get; set; }
                    [JsonProperty(PropertyName = "Anyotherpropinadeqcons562x", Required = Required.Default)]
                    public long Anyotherpropinadeqcons562x { get; set; }
                    [JsonProperty(PropertyName = "IncDisallwnExmpUs10", Required = Required.Default)]
                    public long IncDisallwnExmpUs10 { get; set; }
                    [JsonProperty(PropertyName = "AnyOtherIncome", Required = Required.Default)]
                    public long AnyOtherIncome { get; set; }
                    /// <summary>
                    /// Omitted when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "OthersInc", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                    public OthersIncJSon OthersInc { get; set; }
                    /// <summary>
                    /// Declares its own nested row type, separate from the same-named types in
                    /// ScheduleAI, ScheduleER and ScheduleEC.
                    /// </summary>
                    public class OthersIncJSon
                    {
                        [JsonProperty(PropertyName = "OthersIncDtls", Required = Required.Default)]
                        public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                        /// <summary>
                        /// Row with a description and an amount, always written.
                        /// </summary>
                        public class OthersIncDtlsJSon
                        {
                            [JsonProperty(PropertyName = "OthNatOfInc", Required = Required.Default)]
                            public string OthNatOfInc { get; set; }
                            [JsonProperty(PropertyName = "OthAmount", Required = Required.Default)]
                            public long OthAmount { get; set; }
                        }
                    }
                    [JsonProperty(PropertyName = "IncChargeableSpecialRates", Required = Required.Default)]
                    public long IncChargeableSpecialRates { get; set; }
                    [JsonProperty(PropertyName = "LtryPzzlChrgblUs115BB", Required = Required.Default)]
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    [JsonProperty(PropertyName = "IncChrgblUs115BBE", Required = Required.Default)]
                    public long IncChrgblUs115BBE { get; set; }
                    [JsonProperty(PropertyName = "CashCreditsUs68", Required = Required.Default)]
                    public long CashCreditsUs68 { get; set; }
                    [JsonProperty(PropertyName = "UnExplndInvstmntsUs69", Required = Required.Default)]
                    public long UnExplndInvstmntsUs69 { get; set; }
                    [JsonProperty(PropertyName = "UnExplndMoneyUs69A", Required = Required.Default)]
                    public long UnExplndMoneyUs69A { get; set; }
                    [JsonProperty(PropertyName = "UnDsclsdInvstmntsUs69B", Required = Required.Default)]
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    [JsonProperty(PropertyName = "UnExplndExpndtrUs69C", Required = Required.Default)]
                    public long UnExplndExpndtrUs69C { get; set; }
                    [JsonProperty(PropertyName = "AmtBrwdRepaidOnHundiUs69D", Required = Required.Default)]
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                    [JsonProperty(PropertyName = "OthersGross", Required = Required.Default)]
                    public long OthersGross { get; set; }
                    /// <summary>
                    /// Dropped when null; an empty list writes [].
                    /// </summary>
                    [JsonProperty(PropertyName = "OthersGrossDtls", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                    /// <summary>
                    /// Row whose SourceAmount is always written. The PTI row below omits it at 0.
                    /// </summary>
                    public class OthersGrossDtlsJSon
                    {
                        [JsonProperty(PropertyName = "SourceDescription", Required = Required.Default)]
                        public string SourceDescription { get; set; }
                        [JsonProperty(PropertyName = "SourceAmount", Required = Required.Default)]
                        public long SourceAmount { get; set; }
                    }
                    [JsonProperty(PropertyName = "PassThrIncOSChrgblSplRate", Required = Required.Default)]
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "PTIOthersGrossDtls", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJSon> PTIOthersGrossDtls { get; set; }
                    /// <summary>
                    /// Same two keys as OthersGrossDtlsJSon, but SourceAmount is omitted when 0. A
                    /// row with only a description writes one key.
                    /// </summary>
                    public class PTIOthersGrossDtlsJSon
                    {
                        [JsonProperty(PropertyName = "SourceDescription", Required = Required.Default)]
                        public string SourceDescription { get; set; }
                        [JsonProperty(PropertyName = "SourceAmount", Required = Required.Default)]
                        public long SourceAmount { get; set; }
                        /// <summary>
                        /// Returns false for SourceAmount 0, so that row writes only
                        /// "SourceDescription".
                        /// </summary>
                        public bool ShouldSerializeSourceAmount()
                        { if (this.SourceAmount == default(long)) return false; else return true; }
                    }
                    /// <summary>
                    /// Omitted when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "IncChargblSplRateOS", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// A total plus an optional treaty block.
                    /// </summary>
                    public class IncChargblSplRateOSJSon
                    {
                        [JsonProperty(PropertyName = "TotalOSGrossChargblSplRate", Required = Required.Default)]
                        public long TotalOSGrossChargblSplRate { get; set; }
                        /// <summary>
                        /// Omitted when null.
                        /// </summary>
                        [JsonProperty(PropertyName = "NRIOsDTAA", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJSon NRIOsDTAA { get; set; }
                        /// <summary>
                        /// Wrapper whose row list has no null rule of its own.
                        /// </summary>
                        public class NRIOsDTAAJSon
                        {
                            [JsonProperty(PropertyName = "NRIDTAADtlsSchOS", Required = Required.Default)]
                            public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
                            /// <summary>
                            /// Treaty row. Most members are always written; TaxRescertifiedFlag and
                            /// ApplicableRate are optional. The rates are longs, so a rate like 7.5
                            /// cannot be stored.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJSon
                            {
                                [JsonProperty(PropertyName = "DTAAamt", Required=Required.Default)]
                                public long DTAAamt { get; set; }
                                [JsonProperty(PropertyName = "NatureOfIncome", Required = Required.Default)]
                                public string NatureOfIncome { get; set; }
                                /// <summary>
                                /// The key is lowercase "countryname", unlike "CountryName"
                                /// elsewhere in this model. Newtonsoft's reader matches keys
                                /// case-insensitively by default, but the writer emits exactly this
                                /// text.
                                /// </summary>
                                [JsonProperty(PropertyName = "countryname", Required = Required.Default)]
                                public string countryname { get; set; }
                                [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
                                public string CountryCode { get; set; }
                                [JsonProperty(PropertyName = "DTAAarticle", Required = Required.Default)]
                                public string DTAAarticle { get; set; }
                                [JsonProperty(PropertyName = "RateAsPerTreaty", Required = Required.Default)]
                                public long RateAsPerTreaty { get; set; }
                                [JsonProperty(PropertyName = "TaxRescertifiedFlag", Required = Required.Default)]
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Drops TaxRescertifiedFlag for null or "".
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                { if (string.IsNullOrEmpty(this.TaxRescertifiedFlag)) return false; else return true; }
                                [JsonProperty(PropertyName = "ItemNoincl", Required = Required.Default)]
                                public string ItemNoincl { get; set; }
                                [JsonProperty(PropertyName = "RateAsPerITAct", Required = Required.Default)]
                                public long RateAsPerITAct { get; set; }
                                [JsonProperty(PropertyName = "ApplicableRate", Required = Required.Default)]
                                public long ApplicableRate { get; set; }
                                /// <summary>
                                /// Omits ApplicableRate at 0, while RateAsPerTreaty and
                                /// RateAsPerITAct are written even when 0.
                                /// </summary>
                                public bool ShouldSerializeApplicableRate()
                                { if (this.ApplicableRate == default(long)) return false; else return true; }
                            }
                        }
                    }
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "Deductions", Required = Required.Default)]
                    public DeductionsJSon Deductions { get; set; }
                    /// <summary>
                    /// Four deduction figures and their total, all always written.
                    /// </summary>
                    public class DeductionsJSon
                    {
                        [JsonProperty(PropertyName = "Expenses", Required = Required.Default)]
                        public long Expenses { get; set; }
                        [JsonProperty(PropertyName = "Depreciation", Required = Required.Default)]
                        public long Depreciation { get; set; }
                        [JsonProperty(PropertyName = "UsrIntExp57", Required = Required.Default)]
                        public long UsrIntExp57 { get; set; }
                        [JsonProperty(PropertyName = "IntExp57", Required = Required.Default)]
                        public long IntExp57 { get; set; }
                        /// <summary>
                        /// Stored, not summed from the four figures.
                        /// </summary>
                        [JsonProperty(PropertyName = "TotDeductions", Required = Required.Default)]
                        public long TotDeductions { get; set; }
                    }
                    [JsonProperty(PropertyName = "AmtNotDeductibleUs58", Required = Required.Default)]
                    public long AmtNotDeductibleUs58 { get; set; }
                    [JsonProperty(PropertyName = "ProfitChargTaxUs59", Required = Required.Default)]
                    public long ProfitChargTaxUs59 { get; set; }
                    [JsonProperty(PropertyName = "BalanceNoRaceHorse", Required = Required.Default)]
                    public long BalanceNoRaceHorse { get; set; }
                }
                /// <summary>
                /// Always written and not computed from BalanceNoRaceHorse.
                /// </summary>
                [JsonProperty(PropertyName = "TotOthSrcNoRaceHorse", Required = Required.Default)]
                public long TotOthSrcNoRaceHorse { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "IncFromOwnHorse", Required = Required.Default)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                /// <summary>
                /// Five longs with no omission rules.
                /// </summary>
                public class IncFromOwnHorseJSon
                {
                    [JsonProperty(PropertyName = "Receipts", Required = Required.Default)]
                    public long Receipts { get; set; }
                    [JsonProperty(PropertyName = "DeductSec57", Required = Required.Default)]
                    public long DeductSec57 { get; set; }
                    [JsonProperty(PropertyName = "AmtNotDeductibleUs58", Required = Required.Default)]
                    public long AmtNotDeductibleUs58 { get; set; }
                    [JsonProperty(PropertyName = "ProfitChargTaxUs59", Required = Required.Default)]
                    public long ProfitChargTaxUs59 { get; set; }
                    [JsonProperty(PropertyName = "BalanceOwnRaceHorse", Required = Required.Default)]
                    public long BalanceOwnRaceHorse { get; set; }
                }
                /// <summary>
                /// Stored as given.
                /// </summary>
                [JsonProperty(PropertyName = "IncChargeableFrmOthSrc", Required = Required.Default)]
                public long IncChargeableFrmOthSrc { get; set; }
                /// <summary>
                /// The three wrappers below each hold one DateRange of the shared type
                /// DateRangeTypeOSJson.
                /// </summary>
                [JsonProperty(PropertyName = "DividendIncUs115BBDA", Required = Required.Default)]
                public DividendIncUs115BBDAJSon DividendIncUs115BBDA { get; set; }
                /// <summary>
                /// Single-member wrapper whose only key is "DateRange".
                /// </summary>
                public class DividendIncUs115BBDAJSon
                {
                    [JsonProperty(PropertyName = "DateRange", Required = Required.Default)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Written as null when unset, like the other two dated wrappers.
                /// </summary>
                [JsonProperty(PropertyName = "IncFrmLottery", Required = Required.Default)]
                public IncFrmLotteryJSon IncFrmLottery { get; set; }
                /// <summary>
                /// Same shape as the dividend wrapper, but a distinct class.
                /// </summary>
                public class IncFrmLotteryJSon
                {
                    [JsonProperty(PropertyName = "DateRange", Required = Required.Default)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "DividendDTAA", Required = Required.Default)]
                public DividendDTAAJson DividendDTAA { get; set; }
                /// <summary>
                /// Third wrapper around the shared date-range type.
                /// </summary>
                public class DividendDTAAJson
                {
                    [JsonProperty(PropertyName = "DateRange", Required = Required.Default)]
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Shared by all three wrappers above, so one instance could be assigned to more
                /// than one of them. Its five longs are always written: an instance with only
                /// Upto15Of6 = 1000 writes the other four keys as 0.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    [JsonProperty(PropertyName = "Upto15Of6", Required = Required.Default)]
                    public long Upto15Of6 { get; set; }
                    [JsonProperty(PropertyName = "Up16Of6To15Of9", Required = Required.Default)]
                    public long Up16Of6To15Of9 { get; set; }
                    [JsonProperty(PropertyName = "Up16Of9To15Of12", Required = Required.Default)]
                    public long Up16Of9To15Of12 { get; set; }
                    [JsonProperty(PropertyName = "Up16Of12To15Of3", Required = Required.Default)]
                    public long Up16Of12To15Of3 { get; set; }
                    [JsonProperty(PropertyName = "Up16Of3To31Of3", Required = Required.Default)]
                    public long Up16Of3To31Of3 { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleOA", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOAJSon ScheduleOA { get; set; }
            /// <summary>
            /// Business-details schedule. The flag, branch count, method strings and profit figure
            /// are always written; NatOfBus is dropped when null.
            /// </summary>
            public class ScheduleOAJSon
            {
                [JsonProperty(PropertyName = "IncUnHeadBPFlag", Required = Required.Default)]
                public string IncUnHeadBPFlag { get; set; }
                /// <summary>
                /// A JSON array of objects, each holding its own NatureOfBusiness array. A single
                /// code list therefore looks like [{"NatureOfBusiness":[{...}]}].
                /// </summary>
                [JsonProperty(PropertyName = "NatOfBus", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJSon> NatOfBus { get; set; }
                /// <summary>
                /// Wrapper with one list, and that list has no null rule.
                /// </summary>
                public class NatOfBusJSon
                {
                    [JsonProperty(PropertyName = "NatureOfBusiness", Required = Required.Default)]
                    public List<NatureOfBusinessJSon> NatureOfBusiness { get; set; }
                    /// <summary>
                    /// Code and trade name, both strings and always written.
                    /// </summary>
                    public class NatureOfBusinessJSon
                    {
                        [JsonProperty(PropertyName = "Code", Required = Required.Default)]
                        public string Code { get; set; }
                        [JsonProperty(PropertyName = "TradeName1", Required = Required.Default)]
                        public string TradeName1 { get; set; }
                    }
                }
                /// <summary>
                /// An int with no omission method, so 0 branches is written as 0.
                /// </summary>
                [JsonProperty(PropertyName = "NumberOfBranches", Required = Required.Default)]
                public int NumberOfBranches { get; set; }
                [JsonProperty(PropertyName = "MethodOfAcct", Required = Required.Default)]
                public string MethodOfAcct { get; set; }
                [JsonProperty(PropertyName = "ChangeInAcctMethFlg", Required = Required.Default)]
                public string ChangeInAcctMethFlg { get; set; }
                [JsonProperty(PropertyName = "ProfDeviatDueAcctMeth", Required = Required.Default)]
                public long ProfDeviatDueAcctMeth { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "MethodOfValClgStk", Required = Required.Default)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }
                /// <summary>
                /// Two valuation strings, a flag and one long, all always written.
                /// </summary>
                public class MethodOfValClgStkJSon
                {
                    [JsonProperty(PropertyName = "ValRawMaterial", Required = Required.Default)]
                    public string ValRawMaterial { get; set; }
                    [JsonProperty(PropertyName = "ValFinishedGoods", Required = Required.Default)]
                    public string ValFinishedGoods { get; set; }
                    [JsonProperty(PropertyName = "ChngStockValMetFlg", Required = Required.Default)]
                    public string ChngStockValMetFlg { get; set; }
                    [JsonProperty(PropertyName = "EffectOnPL", Required = Required.Default)]
                    public long EffectOnPL { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "CorpScheduleBP", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public CorpScheduleBPJSon CorpScheduleBP { get; set; }
            /// <summary>
            /// Business computation. BusinessIncOthThanSpec, SpecBusinessInc, IncSpecifiedBusiness
            /// and IncChargbleUs11_4 are written even when null; two inner blocks are dropped when
            /// null.
            /// </summary>
            public class CorpScheduleBPJSon
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "BusinessIncOthThanSpec", Required = Required.Default)]
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                /// <summary>
                /// Long chain of always-written longs. No figure is computed from another: for
                /// example, TotExpDebPL is not set to ExpDebToPLOthHeads plus ExpDebToPLExemptInc.
                /// </summary>
                public class BusinessIncOthThanSpecJSon
                {
                    [JsonProperty(PropertyName = "ProfBfrTaxPL", Required = Required.Default)]
                    public long ProfBfrTaxPL { get; set; }
                    [JsonProperty(PropertyName = "NetPLFromSpecBus", Required = Required.Default)]
                    public long NetPLFromSpecBus { get; set; }
                    [JsonProperty(PropertyName = "NetProfLossSpecifiedBus", Required = Required.Default)]
                    public long NetProfLossSpecifiedBus { get; set; }
                    [JsonProperty(PropertyName = "PLUs44sChapXIIG", Required = Required.Default)]
                    public long PLUs44sChapXIIG { get; set; }
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "IncCredPL", Required = Required.Default)]
                    public IncCredPLJSon IncCredPL { get; set; }
                    /// <summary>
                    /// Four exempt-income figures, all always written; TotExempInc is not summed.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        [JsonProperty(PropertyName = "FirmShareInc", Required = Required.Default)]
                        public long FirmShareInc { get; set; }
                        [JsonProperty(PropertyName = "AOPBOISharInc", Required = Required.Default)]
                        public long AOPBOISharInc { get; set; }
                        [JsonProperty(PropertyName = "OthExempInc", Required = Required.Default)]
                        public long OthExempInc { get; set; }
                        [JsonProperty(PropertyName = "TotExempInc", Required = Required.Default)]
                        public long TotExempInc { get; set; }
                    }
                    [JsonProperty(PropertyName = "BalancePLOthThanSpecBus", Required = Required.Default)]
                    public long BalancePLOthThanSpecBus { get; set; }
                    [JsonProperty(PropertyName = "ExpDebToPLOthHeads", Required = Required.Default)]
                    public long ExpDebToPLOthHeads { get; set; }
                    [JsonProperty(PropertyName = "ExpDebToPLExemptInc", Required = Required.Default)]
                    public long ExpDebToPLExemptInc { get; set; }
                    [JsonProperty(PropertyName = "TotExpDebPL", Required = Required.Default)]
                    public long TotExpDebPL { get; set; }
                    [JsonProperty(PropertyName = "AdjustedPLOthThanSpecBus", Required = Required.Default)]
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    [JsonProperty(PropertyName = "Total33ABto35ABB", Required = Required.Default)]
                    public long Total33ABto35ABB { get; set; }
                    [JsonProperty(PropertyName = "DeemIncUs33AB", Required = Required.Default)]
                    public long DeemIncUs33AB { get; set; }
                    [JsonProperty(PropertyName = "DeemIncUs33ABA", Required = Required.Default)]
                    public long DeemIncUs33ABA { get; set; }
                    [JsonProperty(PropertyName = "DeemIncUs35ABB", Required = Required.Default)]
                    public long DeemIncUs35ABB { get; set; }
                    [JsonProperty(PropertyName = "OthItemDisallowUs28To44DA", Required = Required.Default)]
                    public long OthItemDisallowUs28To44DA { get; set; }
                    [JsonProperty(PropertyName = "AnyOthIncNotInclInExpDisallowPL", Required = Required.Default)]
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    [JsonProperty(PropertyName = "SalaryExpDisallowPL", Required = Required.Default)]
                    public long SalaryExpDisallowPL { get; set; }
                    [JsonProperty(PropertyName = "BonusExpDisallowPL", Required = Required.Default)]
                    public long BonusExpDisallowPL { get; set; }
                    [JsonProperty(PropertyName = "CommissionExpDisallowPL", Required = Required.Default)]
                    public long CommissionExpDisallowPL { get; set; }
                    [JsonProperty(PropertyName = "InterestExpDisallowPL", Required = Required.Default)]
                    public long InterestExpDisallowPL { get; set; }
                    [JsonProperty(PropertyName = "OthersExpDisallowPL", Required = Required.Default)]
                    public long OthersExpDisallowPL { get; set; }
                    [JsonProperty(PropertyName = "TotAfterAddToPLDeprOthSpecInc", Required = Required.Default)]
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    [JsonProperty(PropertyName = "DeductUs32_1_iii", Required = Required.Default)]
                    public long DeductUs32_1_iii { get; set; }
                    [JsonProperty(PropertyName = "AnyOthAmtAllDeduct", Required = Required.Default)]
                    public long AnyOthAmtAllDeduct { get; set; }
                    [JsonProperty(PropertyName = "TotDeductionAmts", Required = Required.Default)]
                    public long TotDeductionAmts { get; set; }
                    [JsonProperty(PropertyName = "PLAftAdjDedBusOthThanSpec", Required = Required.Default)]
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// Omitted when null, unlike IncCredPL above.
                    /// </summary>
                    [JsonProperty(PropertyName = "DeemedProfitBusUs", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    /// <summary>
                    /// Three deemed-profit figures and their total, always written.
                    /// </summary>
                    public class DeemedProfitBusUsJSon
                    {
                        [JsonProperty(PropertyName = "Section44AD", Required = Required.Default)]
                        public long Section44AD { get; set; }
                        [JsonProperty(PropertyName = "Section44ADA", Required = Required.Default)]
                        public long Section44ADA { get; set; }
                        [JsonProperty(PropertyName = "Section44AE", Required = Required.Default)]
                        public long Section44AE { get; set; }
                        [JsonProperty(PropertyName = "TotDeemedProfitBusUs", Required = Required.Default)]
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    [JsonProperty(PropertyName = "NetPLAftAdjBusOthThanSpec", Required = Required.Default)]
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    [JsonProperty(PropertyName = "NetPLBusOthThanSpec7A7B7C", Required = Required.Default)]
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "SpecBusinessInc", Required = Required.Default)]
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                /// <summary>
                /// Four longs with no omission rules.
                /// </summary>
                public class SpecBusinessIncJSon
                {
                    [JsonProperty(PropertyName = "NetPLFrmSpecBus", Required = Required.Default)]
                    public long NetPLFrmSpecBus { get; set; }
                    [JsonProperty(PropertyName = "AdditionUs28to44DA", Required = Required.Default)]
                    public long AdditionUs28to44DA { get; set; }
                    [JsonProperty(PropertyName = "DeductUs28to44DA", Required = Required.Default)]
                    public long DeductUs28to44DA { get; set; }
                    [JsonProperty(PropertyName = "AdjustedPLFrmSpecuBus", Required = Required.Default)]
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "IncSpecifiedBusiness", Required = Required.Default)]
                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
                /// <summary>
                /// Six always-written longs plus an optional detail block.
                /// </summary>
                public class IncSpecifiedBusinessJSon
                {
                    [JsonProperty(PropertyName = "NetPLFrmSpecifiedBus", Required = Required.Default)]
                    public long NetPLFrmSpecifiedBus { get; set; }
                    [JsonProperty(PropertyName = "AddSec28to44DA", Required = Required.Default)]
                    public long AddSec28to44DA { get; set; }
                    [JsonProperty(PropertyName = "DedSec28to44DAOTDedSec35AD", Required = Required.Default)]
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    [JsonProperty(PropertyName = "ProfitLossSpecifiedBusiness", Required = Required.Default)]
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    [JsonProperty(PropertyName = "DedSec35AD", Required = Required.Default)]
                    public long DedSec35AD { get; set; }
                    [JsonProperty(PropertyName = "ProfitLossSpecifiedBusFinal", Required = Required.Default)]
                    public long ProfitLossSpecifiedBusFinal { get; set; }
                    /// <summary>
                    /// Omitted when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "DedUs35ADSubSec5Dtls", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public DedUs35ADSubSec5DtlsJSon DedUs35ADSubSec5Dtls { get; set; }
                    /// <summary>
                    /// Wrapper with a single string member.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        [JsonProperty(PropertyName = "DedUs35ADSubSec5", Required = Required.Default)]
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }
                [JsonProperty(PropertyName = "IncChrgUnHdProftGain", Required = Required.Default)]
                public long IncChrgUnHdProftGain { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "IncChargbleUs11_4", Required = Required.Default)]
                public IncChargbleUs11_4JSon IncChargbleUs11_4 { get; set; }
                /// <summary>
                /// Two longs, always written.
                /// </summary>
                public class IncChargbleUs11_4JSon
                {
                    [JsonProperty(PropertyName = "IncFromBusUndertaking", Required = Required.Default)]
                    public long IncFromBusUndertaking { get; set; }
                    [JsonProperty(PropertyName = "IncChargbleToTax", Required = Required.Default)]
                    public long IncChargbleToTax { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleCYLA", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCYLAJSon ScheduleCYLA { get; set; }
            /// <summary>
            /// Loss set-off grid. Each income head holds an IncCYLA object of one of three shared
            /// shapes. Each shape lacks a column for its own head's loss: business heads use
            /// BusIncCYLAJson, which has no business-loss column; other sources use OSIncCYLAJson;
            /// the rest use IncCYLAJSon, which has no house-property column. The three summary
            /// blocks follow.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "HP", Required = Required.Default)]
                public HPJSon HP { get; set; }
                /// <summary>
                /// The house-property head uses IncCYLAJSon, which has columns for business and
                /// other-source losses but none for a house-property loss.
                /// </summary>
                public class HPJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public IncCYLAJSon IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "BusProfExclSpecProf", Required = Required.Default)]
                public BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }
                /// <summary>
                /// Uses BusIncCYLAJson, the shape without a business-loss column.
                /// </summary>
                public class BusProfExclSpecProfJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "SpeculationIncome", Required = Required.Default)]
                public SpeculationIncomeJSon SpeculationIncome { get; set; }
                /// <summary>
                /// Shares BusIncCYLAJson with the other two business heads.
                /// </summary>
                public class SpeculationIncomeJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "SpecifiedBusIncome", Required = Required.Default)]
                public SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }
                /// <summary>
                /// Third head of the business group, also using BusIncCYLAJson.
                /// </summary>
                public class SpecifiedBusIncomeJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "STCG", Required = Required.Default)]
                public STCGJSon STCG { get; set; }
                /// <summary>
                /// Short-term gains use IncCYLAJSon, so they can absorb both business and
                /// other-source losses.
                /// </summary>
                public class STCGJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public IncCYLAJSon IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "LTCG", Required = Required.Default)]
                public LTCGJSon LTCG { get; set; }
                /// <summary>
                /// Long-term gains share IncCYLAJSon with short-term gains.
                /// </summary>
                public class LTCGJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public IncCYLAJSon IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "OthSrcExclRaceHorseLottery", Required = Required.Default)]
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                /// <summary>
                /// Uses OSIncCYLAJson, the shape without an other-source-loss column.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public OSIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "ProfitFrmRaceHorse", Required = Required.Default)]
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                /// <summary>
                /// Another head using IncCYLAJSon.
                /// </summary>
                public class ProfitFrmRaceHorseJSon
                {
                    [JsonProperty(PropertyName = "IncCYLA", Required = Required.Default)]
                    public IncCYLAJSon IncCYLA { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "TotalCurYr", Required = Required.Default)]
                public TotalCurYrJSon TotalCurYr { get; set; }
                /// <summary>
                /// Three loss totals, always written and not summed from the heads.
                /// </summary>
                public class TotalCurYrJSon
                {
                    [JsonProperty(PropertyName = "TotHPlossCurYr", Required = Required.Default)]
                    public long TotHPlossCurYr { get; set; }
                    [JsonProperty(PropertyName = "TotBusLoss", Required = Required.Default)]
                    public long TotBusLoss { get; set; }
                    [JsonProperty(PropertyName = "TotOthSrcLossNoRaceHorse", Required = Required.Default)]
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "TotalLossSetOff", Required = Required.Default)]
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }
                /// <summary>
                /// Set-off totals. Nothing here adds up the per-head set-off columns.
                /// </summary>
                public class TotalLossSetOffJSon
                {
                    [JsonProperty(PropertyName = "TotHPlossCurYrSetoff", Required = Required.Default)]
                    public long TotHPlossCurYrSetoff { get; set; }
                    [JsonProperty(PropertyName = "TotBusLossSetoff", Required = Required.Default)]
                    public long TotBusLossSetoff { get; set; }
                    [JsonProperty(PropertyName = "TotOthSrcLossNoRaceHorseSetoff", Required = Required.Default)]
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "LossRemAftSetOff", Required = Required.Default)]
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }
                /// <summary>
                /// Remaining losses, stored as given. A current-year loss of 500 with 300 set off
                /// does not fill in 200 here.
                /// </summary>
                public class LossRemAftSetOffJSon
                {
                    [JsonProperty(PropertyName = "BalHPlossCurYrAftSetoff", Required = Required.Default)]
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    [JsonProperty(PropertyName = "BalBusLossAftSetoff", Required = Required.Default)]
                    public long BalBusLossAftSetoff { get; set; }
                    [JsonProperty(PropertyName = "BalOthSrcLossNoRaceHorseAftSetoff", Required = Required.Default)]
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
                /// <summary>
                /// Shape used by the house-property, capital-gains and race-horse heads: income,
                /// two set-off columns and the result, all always written.
                /// </summary>
                public class IncCYLAJSon
                {
                    [JsonProperty(PropertyName = "IncOfCurYrUnderThatHead", Required = Required.Default)]
                    public long IncOfCurYrUnderThatHead { get; set; }
                    [JsonProperty(PropertyName = "BusLossSetoff", Required = Required.Default)]
                    public long BusLossSetoff { get; set; }
                    [JsonProperty(PropertyName = "OthSrcLossNoRaceHorseSetoff", Required = Required.Default)]
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    /// <summary>
                    /// Stored as given, not computed by subtracting the set-offs from the income.
                    /// </summary>
                    [JsonProperty(PropertyName = "IncOfCurYrAfterSetOff", Required = Required.Default)]
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Shape used by the three business heads, with house-property and other-source
                /// set-off columns.
                /// </summary>
                public class BusIncCYLAJson
                {
                    [JsonProperty(PropertyName = "IncOfCurYrUnderThatHead", Required = Required.Default)]
                    public long IncOfCurYrUnderThatHead { get; set; }
                    [JsonProperty(PropertyName = "HPlossCurYrSetoff", Required = Required.Default)]
                    public long HPlossCurYrSetoff { get; set; }
                    [JsonProperty(PropertyName = "OthSrcLossNoRaceHorseSetoff", Required = Required.Default)]
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    [JsonProperty(PropertyName = "IncOfCurYrAfterSetOff", Required = Required.Default)]
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Shape used by the other-sources head, with house-property and business set-off
                /// columns.
                /// </summary>
                public class OSIncCYLAJson
                {
                    [JsonProperty(PropertyName = "IncOfCurYrUnderThatHead", Required = Required.Default)]
                    public long IncOfCurYrUnderThatHead { get; set; }
                    [JsonProperty(PropertyName = "HPlossCurYrSetoff", Required = Required.Default)]
                    public long HPlossCurYrSetoff { get; set; }
                    [JsonProperty(PropertyName = "BusLossSetoff", Required = Required.Default)]
                    public long BusLossSetoff { get; set; }
                    [JsonProperty(PropertyName = "IncOfCurYrAfterSetOff", Required = Required.Default)]
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "SchedulePTI", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTIJSon SchedulePTI { get; set; }
            /// <summary>
            /// Wrapper around the list of pass-through entities.
            /// </summary>
            public class SchedulePTIJSon
            {
                /// <summary>
                /// No null rule of its own; an unassigned list is written as null once the schedule
                /// exists.
                /// </summary>
                [JsonProperty(PropertyName = "SchedulePTIDtls", Required = Required.Default)]
                public List<SchedulePTIDtlsJSon> SchedulePTIDtls { get; set; }
                /// <summary>
                /// Entity row. Each nested income object is written even when null, and every
                /// amount is always written.
                /// </summary>
                public class SchedulePTIDtlsJSon
                {
                    /// <summary>
                    /// Typed as long, so the value is written as a bare number. No string can be
                    /// assigned to it.
                    /// </summary>
                    [JsonProperty(PropertyName = "BusinessName", Required = Required.Default)]
                    public long BusinessName { get; set; }
                    [JsonProperty(PropertyName = "BusinessPAN", Required = Required.Default)]
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "IncFromHP", Required = Required.Default)]
                    public IncFromHPJSon IncFromHP { get; set; }
                    /// <summary>
                    /// Amount and deducted-tax pair, always written.
                    /// </summary>
                    public  class IncFromHPJSon
                    {
                        [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                        public long AmountOfInc { get; set; }
                        [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "CapitalGainsPTI", Required = Required.Default)]
                    public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }
                    /// <summary>
                    /// Separate short-term and long-term pairs, each written as null when unset.
                    /// </summary>
                    public class CapitalGainsPTIJSon
                    {
                        [JsonProperty(PropertyName = "ShortTermCG", Required = Required.Default)]
                        public ShortTermCGJSon ShortTermCG { get; set; }
                        /// <summary>
                        /// Same two keys as IncFromHPJSon, but a distinct class.
                        /// </summary>
                        public class ShortTermCGJSon
                        {
                            [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                            public long AmountOfInc { get; set; }
                            [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                            public long TDSAmount { get; set; }
                        }
                        [JsonProperty(PropertyName = "LongTermCG", Required = Required.Default)]
                        public LongTermCGJSon LongTermCG { get; set; }
                        /// <summary>
                        /// Separate class with the same two keys.
                        /// </summary>
                        public class LongTermCGJSon
                        {
                            [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                            public long AmountOfInc { get; set; }
                            [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                            public long TDSAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Written as null when unset.
                    /// </summary>
                    [JsonProperty(PropertyName = "IncClmdPTI", Required = Required.Default)]
                    public IncClmdPTIJSon IncClmdPTI { get; set; }
                    /// <summary>
                    /// Four blocks, each written as null when unset.
                    /// </summary>
                    public class IncClmdPTIJSon
                    {
                        [JsonProperty(PropertyName = "TotalSec23FBB", Required = Required.Default)]
                        public TotalSec23FBBJSon TotalSec23FBB { get; set; }
                        /// <summary>
                        /// Income, net income or loss, and deducted tax, all always written.
                        /// </summary>
                        public class TotalSec23FBBJSon
                        {
                            [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                            public long AmountOfInc { get; set; }
                            [JsonProperty(PropertyName = "NetIncomeLoss", Required = Required.Default)]
                            public long NetIncomeLoss { get; set; }
                            [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                            public long TDSAmount { get; set; }
                        }

                        /// <summary>
                        /// Separate type with the same three keys as TotalSec23FBBJSon.
                        /// </summary>
                        [JsonProperty(PropertyName = "Sec23FBB", Required = Required.Default)]
                        public Sec23FBBJSon Sec23FBB { get; set; }
                        public class Sec23FBBJSon
                        {
                            [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                            public long AmountOfInc { get; set; }
                            [JsonProperty(PropertyName = "NetIncomeLoss", Required = Required.Default)]
                            public long NetIncomeLoss { get; set; }
                            [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                            public long TDSAmount { get; set; }
                        }
                        [JsonProperty(PropertyName = "SecBIncExmptDtl", Required = Required.Default)]
                        public SecBIncExmptDtlJSon SecBIncExmptDtl { get; set; }
                        /// <summary>
                        /// Section code plus a nested amount block.
                        /// </summary>
                        public class SecBIncExmptDtlJSon
                        {
                            [JsonProperty(PropertyName = "SectionCode", Required = Required.Default)]
                            public string SectionCode { get; set; }
                            [JsonProperty(PropertyName = "SecBCIncExmptDtl", Required = Required.Default)]
                            public SecBCIncExmptDtlJSon SecBCIncExmptDtl { get; set; }
                            /// <summary>
                            /// Nested inside SecBIncExmptDtlJSon. SecCIncExmptDtlJSon declares its
                            /// own class with the same name and keys, so the two are distinct
                            /// types.
                            /// </summary>
                            public class SecBCIncExmptDtlJSon
                            {
                                [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                                public long AmountOfInc { get; set; }
                                [JsonProperty(PropertyName = "NetIncomeLoss", Required = Required.Default)]
                                public long NetIncomeLoss { get; set; }
                                [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                                public long TDSAmount { get; set; }
                            }
                        }
                        [JsonProperty(PropertyName = "SecCIncExmptDtl", Required = Required.Default)]
                        public SecCIncExmptDtlJSon SecCIncExmptDtl { get; set; }
                        /// <summary>
                        /// Same shape as SecBIncExmptDtlJSon, but its nested SecBCIncExmptDtlJSon
                        /// is a separate class.
                        /// </summary>
                        public class SecCIncExmptDtlJSon
                        {
                            [JsonProperty(PropertyName = "SectionCode", Required = Required.Default)]
                            public string SectionCode { get; set; }
                            [JsonProperty(PropertyName = "SecBCIncExmptDtl", Required = Required.Default)]
                            public SecBCIncExmptDtlJSon SecBCIncExmptDtl { get; set; }
                            /// <summary>
                            /// Distinct from the class of the same name inside SecBIncExmptDtlJSon,
                            /// so an instance built for one block cannot be assigned to the other.
                            /// </summary>
                            public class SecBCIncExmptDtlJSon
                            {
                                [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                                public long AmountOfInc { get; set; }
                                [JsonProperty(PropertyName = "NetIncomeLoss", Required = Required.Default)]
                                public long NetIncomeLoss { get; set; }
                                [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                                public long TDSAmount { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Written as null when unset. The type name is spelled IncOthSrcJSOn.
                    /// </summary>
                    [JsonProperty(PropertyName = "IncOthSrc", Required = Required.Default)]
                    public IncOthSrcJSOn IncOthSrc { get; set; }
                    /// <summary>
                    /// Amount and deducted-tax pair, always written.
                    /// </summary>
                    public class IncOthSrcJSOn
                    {
                        [JsonProperty(PropertyName = "AmountOfInc", Required = Required.Default)]
                        public long AmountOfInc { get; set; }
                        [JsonProperty(PropertyName = "TDSAmount", Required = Required.Default)]
                        public long TDSAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleSI", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSIJSon ScheduleSI { get; set; }
            /// <summary>
            /// Special-rate list plus two totals held as doubles, while the row amounts are longs.
            /// </summary>
            public class ScheduleSIJSon
            {
                /// <summary>
                /// Dropped when null.
                /// </summary>
                [JsonProperty(PropertyName = "SplCodeRateTax", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                /// <summary>
                /// Rate row. SplTaxIncome is omitted at 0, and the other members are always
                /// written.
                /// </summary>
                public class SplCodeRateTaxJSon
                {
                    /// <summary>
                    /// Declared as object, so it accepts a string or a number. On read, Newtonsoft
                    /// fills it with whatever the JSON holds, such as a string, a long, or a token
                    /// object for nested JSON. Code that reads it must check the runtime type.
                    /// </summary>
                    [JsonProperty(PropertyName = "SecCode", Required = Required.Default)]
                    public object SecCode { get; set; }
                    /// <summary>
                    /// A double, so a rate such as 12.5 keeps its fraction.
                    /// </summary>
                    [JsonProperty(PropertyName = "SplRatePercent", Required = Required.Default)]
                    public double SplRatePercent { get; set; }
                    [JsonProperty(PropertyName = "SplRateInc", Required = Required.Default)]
                    public long SplRateInc { get; set; }
                    [JsonProperty(PropertyName = "SplTaxIncome", Required = Required.Default)]
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Omits SplTaxIncome at 0. SplRateInc and SplRateIncTax are written even when
                    /// 0.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    { if (this.SplTaxIncome == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "SplRateIncTax", Required = Required.Default)]
                    public long SplRateIncTax { get; set; }
                }
                /// <summary>
                /// Both totals are doubles and always written; nothing sums the rows into them.
                /// </summary>
                [JsonProperty(PropertyName = "TotSplRateInc", Required = Required.Default)]
                public double TotSplRateInc { get; set; }
                [JsonProperty(PropertyName = "TotSplRateIncTax", Required = Required.Default)]
                public double TotSplRateIncTax { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "Schedule115TD", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public Schedule115TDJSon Schedule115TD { get; set; }
            /// <summary>
            /// Accreted-income computation. Every long is always written and stored as given; only
            /// SpecifiedDateUs115TD is optional, and the deposit block is dropped when null.
            /// </summary>
            public class Schedule115TDJSon
            {
                [JsonProperty(PropertyName = "FMVTotTrustInst", Required = Required.Default)]
                public long FMVTotTrustInst { get; set; }
                [JsonProperty(PropertyName = "LessTotLiaTrustInst", Required = Required.Default)]
                public long LessTotLiaTrustInst { get; set; }
                /// <summary>
                /// Not derived: FMVTotTrustInst 1000 and LessTotLiaTrustInst 400 leave NetValAsst
                /// at 0 unless the caller sets 600.
                /// </summary>
                [JsonProperty(PropertyName = "NetValAsst", Required = Required.Default)]
                public long NetValAsst { get; set; }
                [JsonProperty(PropertyName = "FMVAsstAcqrdRfrdSec101", Required = Required.Default)]
                public long FMVAsstAcqrdRfrdSec101 { get; set; }
                [JsonProperty(PropertyName = "FMVAsstAcqPeriodFromDateCrtn", Required = Required.Default)]
                public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                [JsonProperty(PropertyName = "FMVAsstTrnfsrdSec115TD2", Required = Required.Default)]
                public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                [JsonProperty(PropertyName = "FMVTotal", Required = Required.Default)]
                public long FMVTotal { get; set; }
                [JsonProperty(PropertyName = "LiabilityRespectofAsset4Above", Required = Required.Default)]
                public long LiabilityRespectofAsset4Above { get; set; }
                [JsonProperty(PropertyName = "AccretedIncomeSection115TD", Required = Required.Default)]
                public long AccretedIncomeSection115TD { get; set; }
                [JsonProperty(PropertyName = "AddIncPay115TDMarginalRate", Required = Required.Default)]
                public long AddIncPay115TDMarginalRate { get; set; }
                [JsonProperty(PropertyName = "InterestPayable115TE", Required = Required.Default)]
                public long InterestPayable115TE { get; set; }
                [JsonProperty(PropertyName = "SpecifiedDateUs115TD", Required = Required.Default)]
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Drops the specified date for null or "".
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                { if (string.IsNullOrEmpty(this.SpecifiedDateUs115TD)) return false; else return true; }
                [JsonProperty(PropertyName = "AddIncIntstPayb", Required = Required.Default)]
                public long AddIncIntstPayb { get; set; }
                [JsonProperty(PropertyName = "TaxIntstPaid", Required = Required.Default)]
                public long TaxIntstPaid { get; set; }
                [JsonProperty(PropertyName = "NetPaybleRefble", Required = Required.Default)]
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// Omitted when null.
                /// </summary>
                [JsonProperty(PropertyName = "DepositofTaxAccInc", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJSon DepositofTaxAccInc { get; set; }
                /// <summary>
                /// Wrapper whose list has no null rule of its own.
                /// </summary>
                public class DepositofTaxAccIncJSon
                {
                    [JsonProperty(PropertyName = "DepositofTaxAccIncDtls", Required = Required.Default)]
                    public List<DepositofTaxAccIncDtlsJSon> DepositofTaxAccIncDtls { get; set; }
                    /// <summary>
                    /// Deposit row. BSRCode is a long here but a string in ScheduleITJSon's payment
                    /// row, and SrlNoOfChaln is a string here but a long there.
                    /// </summary>
                    public class DepositofTaxAccIncDtlsJSon
                    {
                        [JsonProperty(PropertyName = "DateDep", Required = Required.Default)]
                        public string DateDep { get; set; }
                        [JsonProperty(PropertyName = "NameBankBranch", Required = Required.Default)]
                        public string NameBankBranch { get; set; }
                        /// <summary>
                        /// As a long, the code is written unquoted and any leading zero is dropped.
                        /// </summary>
                        [JsonProperty(PropertyName = "BSRCode", Required = Required.Default)]
                        public long BSRCode { get; set; }
                        [JsonProperty(PropertyName = "SrlNoOfChaln", Required = Required.Default)]
                        public string SrlNoOfChaln { get; set; }
                        [JsonProperty(PropertyName = "Amount", Required = Required.Default)]
                        public long Amount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleFSI", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFSIJSon ScheduleFSI { get; set; }
            /// <summary>
            /// Wrapper around per-country rows.
            /// </summary>
            public class ScheduleFSIJSon
            {
                /// <summary>
                /// No null rule of its own.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleFSIDtls", Required = Required.Default)]
                public List<ScheduleFSIDtlsJSon> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// Country row with four income-head blocks and a country total. Each block is
                /// written as null when unset, and each block type is a separate class with the
                /// same members.
                /// </summary>
                public class ScheduleFSIDtlsJSon
                {
                    [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
                    public string CountryName { get; set; }
                    [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
                    public string CountryCode { get; set; }
                    [JsonProperty(PropertyName = "TaxIdentificationNo", Required = Required.Default)]
                    public string TaxIdentificationNo { get; set; }
                    [JsonProperty(PropertyName = "IncFromHP", Required = Required.Default)]
                    public IncFromHPJSon IncFromHP { get; set; }
                    /// <summary>
                    /// Four amounts plus a relief-section string, all always written.
                    /// </summary>
                    public class IncFromHPJSon
                    {
                        [JsonProperty(PropertyName = "IncFrmOutsideInd", Required = Required.Default)]
                        public long IncFrmOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPaidOutsideInd", Required = Required.Default)]
                        public long TaxPaidOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPayableinInd", Required = Required.Default)]
                        public long TaxPayableinInd { get; set; }
                        [JsonProperty(PropertyName = "TaxReliefinInd", Required = Required.Default)]
                        public long TaxReliefinInd { get; set; }
                        [JsonProperty(PropertyName = "DTAAReliefUs90or90A", Required = Required.Default)]
                        public string DTAAReliefUs90or90A { get; set; }
                    }

                    [JsonProperty(PropertyName = "IncFromBusiness", Required = Required.Default)]
                    public IncFromBusinessJSon IncFromBusiness { get; set; }
                    /// <summary>
                    /// Same five keys as IncFromHPJSon, but a distinct class.
                    /// </summary>
                    public class IncFromBusinessJSon
                    {
                        [JsonProperty(PropertyName = "IncFrmOutsideInd", Required = Required.Default)]
                        public long IncFrmOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPaidOutsideInd", Required = Required.Default)]
                        public long TaxPaidOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPayableinInd", Required = Required.Default)]
                        public long TaxPayableinInd { get; set; }
                        [JsonProperty(PropertyName = "TaxReliefinInd", Required = Required.Default)]
                        public long TaxReliefinInd { get; set; }
                        [JsonProperty(PropertyName = "DTAAReliefUs90or90A", Required = Required.Default)]
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    [JsonProperty(PropertyName = "IncCapGain", Required = Required.Default)]
                    public IncCapGainJSon IncCapGain { get; set; }
                    /// <summary>
                    /// Separate class with the same members.
                    /// </summary>
                    public class IncCapGainJSon
                    {
                        [JsonProperty(PropertyName = "IncFrmOutsideInd", Required = Required.Default)]
                        public long IncFrmOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPaidOutsideInd", Required = Required.Default)]
                        public long TaxPaidOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPayableinInd", Required = Required.Default)]
                        public long TaxPayableinInd { get; set; }
                        [JsonProperty(PropertyName = "TaxReliefinInd", Required = Required.Default)]
                        public long TaxReliefinInd { get; set; }
                        [JsonProperty(PropertyName = "DTAAReliefUs90or90A", Required = Required.Default)]
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    [JsonProperty(PropertyName = "IncOthSrc", Required = Required.Default)]
                    public IncOthSrcJSon IncOthSrc { get; set; }
                    /// <summary>
                    /// Separate class with the same members.
                    /// </summary>
                    public class IncOthSrcJSon
                    {
                        [JsonProperty(PropertyName = "IncFrmOutsideInd", Required = Required.Default)]
                        public long IncFrmOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPaidOutsideInd", Required = Required.Default)]
                        public long TaxPaidOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPayableinInd", Required = Required.Default)]
                        public long TaxPayableinInd { get; set; }
                        [JsonProperty(PropertyName = "TaxReliefinInd", Required = Required.Default)]
                        public long TaxReliefinInd { get; set; }
                        [JsonProperty(PropertyName = "DTAAReliefUs90or90A", Required = Required.Default)]
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    [JsonProperty(PropertyName = "TotalCountryWise", Required = Required.Default)]
                    public TotalCountryWiseJSon TotalCountryWise { get; set; }
                    /// <summary>
                    /// Lacks the DTAAReliefUs90or90A string that the four head blocks carry. None
                    /// of its four amounts is summed from those blocks.
                    /// </summary>
                    public class TotalCountryWiseJSon
                    {
                        [JsonProperty(PropertyName = "IncFrmOutsideInd", Required = Required.Default)]
                        public long IncFrmOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPaidOutsideInd", Required = Required.Default)]
                        public long TaxPaidOutsideInd { get; set; }
                        [JsonProperty(PropertyName = "TaxPayableinInd", Required = Required.Default)]
                        public long TaxPayableinInd { get; set; }
                        [JsonProperty(PropertyName = "TaxReliefinInd", Required = Required.Default)]
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleTR1", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTR1JSon ScheduleTR1 { get; set; }
            /// <summary>
            /// Per-country relief rows, four totals, a flag and two optional items.
            /// </summary>
            public class ScheduleTR1JSon
            {
                /// <summary>
                /// No NullValueHandling, so an unassigned list is written as null.
                /// </summary>
                [JsonProperty(PropertyName = "ScheduleTR", Required = Required.Default)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                /// <summary>
                /// Relief row, with all six members always written.
                /// </summary>
                public class ScheduleTRJSon
                {
                    [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
                    public string CountryName { get; set; }
                    [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
                    public string CountryCode { get; set; }
                    [JsonProperty(PropertyName = "TaxIdentificationNo", Required = Required.Default)]
                    public string TaxIdentificationNo { get; set; }
                    [JsonProperty(PropertyName = "TaxPaidOutsideIndia", Required = Required.Default)]
                    public long TaxPaidOutsideIndia { get; set; }
                    [JsonProperty(PropertyName = "TaxReliefOutsideIndia", Required = Required.Default)]
                    public long TaxReliefOutsideIndia { get; set; }
                    [JsonProperty(PropertyName = "ReliefClaimedUsSection", Required = Required.Default)]
                    public string ReliefClaimedUsSection { get; set; }
                }
                /// <summary>
                /// The four totals are stored as given and not summed from the rows.
                /// </summary>
                [JsonProperty(PropertyName = "TotalTaxOutsideIndia", Required = Required.Default)]
                public long TotalTaxOutsideIndia { get; set; }
                [JsonProperty(PropertyName = "TotalTaxReliefOutsideIndia", Required = Required.Default)]
                public long TotalTaxReliefOutsideIndia { get; set; }
                [JsonProperty(PropertyName = "TaxReliefOutsideIndiaDTAA", Required = Required.Default)]
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                [JsonProperty(PropertyName = "TaxReliefOutsideIndiaNotDTAA", Required = Required.Default)]
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                [JsonProperty(PropertyName = "TaxPaidOutsideIndFlg", Required = Required.Default)]
                public string TaxPaidOutsideIndFlg { get; set; }
                [JsonProperty(PropertyName = "AmtTaxRefunded", Required = Required.Default)]
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Omits AmtTaxRefunded when it is 0.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                { if (this.AmtTaxRefunded == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "AssmtYrTaxRelief", Required = Required.Default)]
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Drops AssmtYrTaxRelief for null or "".
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                { if (string.IsNullOrEmpty(this.AssmtYrTaxRelief)) return false; else return true; }
            }
            /// <summary>
            /// ScheduleFAJSon is declared beside ITR7JSon in ITR7UMainJson, not inside it. The
            /// short name still resolves through the enclosing class.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleFA", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFAJSon ScheduleFA { get; set; }
            /// <summary>
            /// Omitted when null. Its type is also declared one level up, in ITR7UMainJson.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleSH", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSHJSon ScheduleSH { get; set; }
            /// <summary>
            /// Written even when null, because there is no NullValueHandling.
            /// </summary>
            [JsonProperty(PropertyName = "PartB_TI", Required = Required.Default)]
            public PartB_TIJSon PartB_TI { get; set; }
            /// <summary>
            /// Written even when null.
            /// </summary>
            [JsonProperty(PropertyName = "PartB_TTI", Required = Required.Default)]
            public PartB_TTIJSon PartB_TTI { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleIT", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleITJSon ScheduleIT { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleTDS2", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS2JSon ScheduleTDS2 { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleTDS3", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS3JSon ScheduleTDS3 { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleTCS", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTCSJSon ScheduleTCS { get; set; }
            /// <summary>
            /// The JSON key contains a hyphen, "PartB-ATI", which no C# identifier can; the
            /// attribute is the only link between that key and PartB_ATI. Without it the key would
            /// become "PartB_ATI". The property is written even when null.
            /// </summary>
            [JsonProperty(PropertyName = "PartB-ATI", Required = Required.Default)]
            public PartB_ATIJson PartB_ATI { get; set; }
            /// <summary>
            /// Written even when null.
            /// </summary>
            [JsonProperty(PropertyName = "Verification", Required = Required.Default)]
            public VerificationJSon Verification { get; set; }
        }
        /// <summary>
        /// Ten lists, each dropped when null. The row types are declared as siblings in
        /// ITR7UMainJson rather than nested here.
        /// </summary>
        public class ScheduleFAJSon
        {
            /// <summary>
            /// Dropped when null; an empty list writes [].
            /// </summary>
            [JsonProperty(PropertyName = "DetailsForiegnBank", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }
            [JsonProperty(PropertyName = "DtlsForeignCustodialAcc", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }
            [JsonProperty(PropertyName = "DtlsForeignEquityDebtInterest", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }
            [JsonProperty(PropertyName = "DtlsForeignCashValueInsurance", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }
            [JsonProperty(PropertyName = "DetailsFinancialInterest", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }
            [JsonProperty(PropertyName = "DetailsImmovableProperty", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }
            [JsonProperty(PropertyName = "DetailsOthAssets", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }
            [JsonProperty(PropertyName = "DetailsOfAccntsHvngSigningAuth", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }
            [JsonProperty(PropertyName = "DetailsOfTrustOutIndiaTrustee", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }
            [JsonProperty(PropertyName = "DetailsOfOthSourcesIncOutsideIndia", Required = Required.Default,NullValueHandling=NullValueHandling.Ignore)]
            public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
        }
        /// <summary>
        /// Foreign bank row. Every member is always written; the account number and zip code are
        /// strings, so leading zeros are kept.
        /// </summary>
        public class DetailsForiegnBankJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "Bankname", Required = Required.Default)]
            public string Bankname { get; set; }
            [JsonProperty(PropertyName = "AddressOfBank", Required = Required.Default)]
            public string AddressOfBank { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "ForeignAccountNumber", Required = Required.Default)]
            public string ForeignAccountNumber { get; set; }
            [JsonProperty(PropertyName = "OwnerStatus", Required = Required.Default)]
            public string OwnerStatus { get; set; }
            [JsonProperty(PropertyName = "AccOpenDate", Required = Required.Default)]
            public string AccOpenDate { get; set; }
            /// <summary>
            /// The three amounts are longs and are written even when 0.
            /// </summary>
            [JsonProperty(PropertyName = "PeakBalanceDuringYear", Required = Required.Default)]
            public long PeakBalanceDuringYear { get; set; }
            [JsonProperty(PropertyName = "ClosingBalance", Required = Required.Default)]
            public long ClosingBalance { get; set; }
            [JsonProperty(PropertyName = "IntrstAccured", Required = Required.Default)]
            public long IntrstAccured { get; set; }
        }
        /// <summary>
        /// Custodial-account row. All twelve members are always written.
        /// </summary>
        public class DtlsForeignCustodialAccJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "FinancialInstName", Required = Required.Default)]
            public string FinancialInstName { get; set; }
            [JsonProperty(PropertyName = "FinancialInstAddress", Required = Required.Default)]
            public string FinancialInstAddress { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "AccountNumber", Required = Required.Default)]
            public string AccountNumber { get; set; }
            [JsonProperty(PropertyName = "Status", Required = Required.Default)]
            public string Status { get; set; }
            [JsonProperty(PropertyName = "AccOpenDate", Required = Required.Default)]
            public string AccOpenDate { get; set; }
            [JsonProperty(PropertyName = "PeakBalanceDuringPeriod", Required = Required.Default)]
            public long PeakBalanceDuringPeriod { get; set; }
            [JsonProperty(PropertyName = "ClosingBalance", Required = Required.Default)]
            public long ClosingBalance { get; set; }
            [JsonProperty(PropertyName = "GrossAmtPaidCredited", Required = Required.Default)]
            public long GrossAmtPaidCredited { get; set; }
            [JsonProperty(PropertyName = "NatureOfAmount", Required = Required.Default)]
            public string NatureOfAmount { get; set; }
        }
        /// <summary>
        /// Equity or debt interest row. Strings and longs are all always written.
        /// </summary>
        public class DtlsForeignEquityDebtInterestJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "NameOfEntity", Required = Required.Default)]
            public string NameOfEntity { get; set; }
            [JsonProperty(PropertyName = "AddressOfEntity", Required = Required.Default)]
            public string AddressOfEntity { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "NatureOfEntity", Required = Required.Default)]
            public string NatureOfEntity { get; set; }
            [JsonProperty(PropertyName = "InterestAcquiringDate", Required = Required.Default)]
            public string InterestAcquiringDate { get; set; }
            [JsonProperty(PropertyName = "InitialValOfInvstmnt", Required = Required.Default)]
            public long InitialValOfInvstmnt { get; set; }
            [JsonProperty(PropertyName = "PeakBalanceDuringPeriod", Required = Required.Default)]
            public long PeakBalanceDuringPeriod { get; set; }
            [JsonProperty(PropertyName = "ClosingBalance", Required = Required.Default)]
            public long ClosingBalance { get; set; }
            [JsonProperty(PropertyName = "TotGrossAmtPaidCredited", Required = Required.Default)]
            public long TotGrossAmtPaidCredited { get; set; }
            [JsonProperty(PropertyName = "TotGrossProceeds", Required = Required.Default)]
            public long TotGrossProceeds { get; set; }
        }
        /// <summary>
        /// Insurance-contract row with eight always-written members.
        /// </summary>
        public class DtlsForeignCashValueInsuranceJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "FinancialInstName", Required = Required.Default)]
            public string FinancialInstName { get; set; }
            [JsonProperty(PropertyName = "FinancialInstAddress", Required = Required.Default)]
            public string FinancialInstAddress { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "ContractDate", Required = Required.Default)]
            public string ContractDate { get; set; }
            [JsonProperty(PropertyName = "CashValOrSurrenderVal", Required = Required.Default)]
            public long CashValOrSurrenderVal { get; set; }
            [JsonProperty(PropertyName = "TotGrossAmtPaidCredited", Required = Required.Default)]
            public long TotGrossAmtPaidCredited { get; set; }
        }
        /// <summary>
        /// Financial-interest row. IncTaxSch and IncTaxSchNo are plain strings written as given.
        /// </summary>
        public class DetailsFinancialInterestJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "NatureOfEntity", Required = Required.Default)]
            public string NatureOfEntity { get; set; }
            [JsonProperty(PropertyName = "NameOfEntity", Required = Required.Default)]
            public string NameOfEntity { get; set; }
            [JsonProperty(PropertyName = "AddressOfEntity", Required = Required.Default)]
            public string AddressOfEntity { get; set; }
            [JsonProperty(PropertyName = "NatureOfInt", Required = Required.Default)]
            public string NatureOfInt { get; set; }
            [JsonProperty(PropertyName = "DateHeld", Required = Required.Default)]
            public string DateHeld { get; set; }
            [JsonProperty(PropertyName = "TotalInvestment", Required = Required.Default)]
            public long TotalInvestment { get; set; }
            [JsonProperty(PropertyName = "IncFromInt", Required = Required.Default)]
            public long IncFromInt { get; set; }
            [JsonProperty(PropertyName = "NatureOfInc", Required = Required.Default)]
            public string NatureOfInc { get; set; }
            [JsonProperty(PropertyName = "IncTaxAmt", Required = Required.Default)]
            public long IncTaxAmt { get; set; }
            [JsonProperty(PropertyName = "IncTaxSch", Required = Required.Default)]
            public string IncTaxSch { get; set; }
            [JsonProperty(PropertyName = "IncTaxSchNo", Required = Required.Default)]
            public string IncTaxSchNo { get; set; }
        }
        /// <summary>
        /// Immovable-property row. Ownership and DateOfAcq are strings with no format check.
        /// </summary>
        public class DetailsImmovablePropertyJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "AddressOfProperty", Required = Required.Default)]
            public string AddressOfProperty { get; set; }
            [JsonProperty(PropertyName = "Ownership", Required = Required.Default)]
            public string Ownership { get; set; }
            [JsonProperty(PropertyName = "DateOfAcq", Required = Required.Default)]
            public string DateOfAcq { get; set; }
            [JsonProperty(PropertyName = "TotalInvestment", Required = Required.Default)]
            public long TotalInvestment { get; set; }
            [JsonProperty(PropertyName = "IncDrvProperty", Required = Required.Default)]
            public long IncDrvProperty { get; set; }
            [JsonProperty(PropertyName = "NatureOfInc", Required = Required.Default)]
            public string NatureOfInc { get; set; }
            [JsonProperty(PropertyName = "IncTaxAmt", Required = Required.Default)]
            public long IncTaxAmt { get; set; }
            [JsonProperty(PropertyName = "IncTaxSch", Required = Required.Default)]
            public string IncTaxSch { get; set; }
            [JsonProperty(PropertyName = "IncTaxSchNo", Required = Required.Default)]
            public string IncTaxSchNo { get; set; }
        }
        /// <summary>
        /// Other-asset row, shaped like the property row but with NatureOfAsset and IncDrvAsset.
        /// </summary>
        public class DetailsOthAssetsJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "NatureOfAsset", Required = Required.Default)]
            public string NatureOfAsset { get; set; }
            [JsonProperty(PropertyName = "Ownership", Required = Required.Default)]
            public string Ownership { get; set; }
            [JsonProperty(PropertyName = "DateOfAcq", Required = Required.Default)]
            public string DateOfAcq { get; set; }
            [JsonProperty(PropertyName = "TotalInvestment", Required = Required.Default)]
            public long TotalInvestment { get; set; }
            [JsonProperty(PropertyName = "IncDrvAsset", Required = Required.Default)]
            public long IncDrvAsset { get; set; }
            [JsonProperty(PropertyName = "NatureOfInc", Required = Required.Default)]
            public string NatureOfInc { get; set; }
            [JsonProperty(PropertyName = "IncTaxAmt", Required = Required.Default)]
            public long IncTaxAmt { get; set; }
            [JsonProperty(PropertyName = "IncTaxSch", Required = Required.Default)]
            public string IncTaxSch { get; set; }
            [JsonProperty(PropertyName = "IncTaxSchNo", Required = Required.Default)]
            public string IncTaxSchNo { get; set; }
        }
        /// <summary>
        /// Signing-authority row. IncAccuredTaxFlag is a string, and nothing ties it to
        /// IncOfferedAmt.
        /// </summary>
        public class DetailsOfAccntsHvngSigningAuthJSon
        {
            [JsonProperty(PropertyName = "NameOfInstitution", Required = Required.Default)]
            public string NameOfInstitution { get; set; }
            [JsonProperty(PropertyName = "AddressOfInstitution", Required = Required.Default)]
            public string AddressOfInstitution { get; set; }
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "NameMentionedInAccnt", Required = Required.Default)]
            public string NameMentionedInAccnt { get; set; }
            [JsonProperty(PropertyName = "InstitutionAccountNumber", Required = Required.Default)]
            public string InstitutionAccountNumber { get; set; }
            [JsonProperty(PropertyName = "PeakBalanceOrInvestment", Required = Required.Default)]
            public long PeakBalanceOrInvestment { get; set; }
            [JsonProperty(PropertyName = "IncAccuredTaxFlag", Required = Required.Default)]
            public string IncAccuredTaxFlag { get; set; }
            [JsonProperty(PropertyName = "IncAccuredInAcc", Required = Required.Default)]
            public long IncAccuredInAcc { get; set; }
            [JsonProperty(PropertyName = "IncOfferedAmt", Required = Required.Default)]
            public long IncOfferedAmt { get; set; }
            [JsonProperty(PropertyName = "IncOfferedSch", Required = Required.Default)]
            public string IncOfferedSch { get; set; }
            [JsonProperty(PropertyName = "IncOfferedSchNo", Required = Required.Default)]
            public string IncOfferedSchNo { get; set; }
        }
        /// <summary>
        /// Trust row with seventeen always-written members.
        /// </summary>
        public class DetailsOfTrustOutIndiaTrusteeJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "NameOfTrust", Required = Required.Default)]
            public string NameOfTrust { get; set; }
            [JsonProperty(PropertyName = "AddressOfTrust", Required = Required.Default)]
            public string AddressOfTrust { get; set; }
            [JsonProperty(PropertyName = "NameOfOtherTrustees", Required = Required.Default)]
            public string NameOfOtherTrustees { get; set; }
            [JsonProperty(PropertyName = "AddressOfOtherTrustees", Required = Required.Default)]
            public string AddressOfOtherTrustees { get; set; }
            [JsonProperty(PropertyName = "NameOfSettlor", Required = Required.Default)]
            public string NameOfSettlor { get; set; }
            [JsonProperty(PropertyName = "AddressOfSettlor", Required = Required.Default)]
            public string AddressOfSettlor { get; set; }
            [JsonProperty(PropertyName = "NameOfBeneficiaries", Required = Required.Default)]
            public string NameOfBeneficiaries { get; set; }
            [JsonProperty(PropertyName = "AddressOfBeneficiaries", Required = Required.Default)]
            public string AddressOfBeneficiaries { get; set; }
            [JsonProperty(PropertyName = "DateHeld", Required = Required.Default)]
            public string DateHeld { get; set; }
            [JsonProperty(PropertyName = "IncDrvTaxFlag", Required = Required.Default)]
            public string IncDrvTaxFlag { get; set; }
            [JsonProperty(PropertyName = "IncDrvFromTrust", Required = Required.Default)]
            public long IncDrvFromTrust { get; set; }
            [JsonProperty(PropertyName = "IncOfferedAmt", Required = Required.Default)]
            public long IncOfferedAmt { get; set; }
            [JsonProperty(PropertyName = "IncOfferedSch", Required = Required.Default)]
            public string IncOfferedSch { get; set; }
            [JsonProperty(PropertyName = "IncOfferedSchNo", Required = Required.Default)]
            public string IncOfferedSchNo { get; set; }
        }
        /// <summary>
        /// Other-income row. IncDerived and IncOfferedAmt are both stored, and neither is derived
        /// from the other.
        /// </summary>
        public class DetailsOfOthSourcesIncOutsideIndiaJSon
        {
            [JsonProperty(PropertyName = "CountryName", Required = Required.Default)]
            public string CountryName { get; set; }
            [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
            public string CountryCode { get; set; }
            [JsonProperty(PropertyName = "ZipCode", Required = Required.Default)]
            public string ZipCode { get; set; }
            [JsonProperty(PropertyName = "NameOfPerson", Required = Required.Default)]
            public string NameOfPerson { get; set; }
            [JsonProperty(PropertyName = "AddressOfPerson", Required = Required.Default)]
            public string AddressOfPerson { get; set; }
            [JsonProperty(PropertyName = "IncDerived", Required = Required.Default)]
            public long IncDerived { get; set; }
            [JsonProperty(PropertyName = "NatureOfInc", Required = Required.Default)]
            public string NatureOfInc { get; set; }
            [JsonProperty(PropertyName = "IncDrvTaxFlag", Required = Required.Default)]
            public string IncDrvTaxFlag { get; set; }
            [JsonProperty(PropertyName = "IncOfferedAmt", Required = Required.Default)]
            public long IncOfferedAmt { get; set; }
            [JsonProperty(PropertyName = "IncOfferedSch", Required = Required.Default)]
            public string IncOfferedSch { get; set; }
            [JsonProperty(PropertyName = "IncOfferedSchNo", Required = Required.Default)]
            public string IncOfferedSchNo { get; set; }
        }
        /// <summary>
        /// Shareholding schedule with a single block that is written even when null.
        /// </summary>
        public class ScheduleSHJSon
        {
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "ShrhldngUnlistedCompany", Required = Required.Default)]
            public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
            /// <summary>
            /// Three lists, each dropped when null.
            /// </summary>
            public class ShrhldngUnlistedCompanyJSon
            {
                /// <summary>
                /// Dropped when null.
                /// </summary>
                [JsonProperty(PropertyName = "DtlsSHEndPreviousYearUC", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsSHEndPreviousYearUCJSon> DtlsSHEndPreviousYearUC { get; set; }
                /// <summary>
                /// Shareholder row. Only Aadhaar is optional; PAN is always written.
                /// </summary>
                public class DtlsSHEndPreviousYearUCJSon
                {
                    [JsonProperty(PropertyName = "ShareholderName", Required = Required.Default)]
                    public string ShareholderName { get; set; }
                    [JsonProperty(PropertyName = "ResidentialStatus", Required = Required.Default)]
                    public string ResidentialStatus { get; set; }
                    [JsonProperty(PropertyName = "ShareType", Required = Required.Default)]
                    public string ShareType { get; set; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    [JsonProperty(PropertyName = "Aadhaar", Required = Required.Default)]
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Drops Aadhaar for null or "".
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    { if (string.IsNullOrEmpty(this.Aadhaar)) return false; else return true; }
                    [JsonProperty(PropertyName = "AcquisitionDate", Required = Required.Default)]
                    public string AcquisitionDate { get; set; }
                    [JsonProperty(PropertyName = "NumberOfSharesHeld", Required = Required.Default)]
                    public long NumberOfSharesHeld { get; set; }
                    [JsonProperty(PropertyName = "FaceValuePerShare", Required = Required.Default)]
                    public long FaceValuePerShare { get; set; }
                    [JsonProperty(PropertyName = "IssuePricePerShare", Required = Required.Default)]
                    public long IssuePricePerShare { get; set; }
                    [JsonProperty(PropertyName = "AmountReceived", Required = Required.Default)]
                    public long AmountReceived { get; set; }
                }
                /// <summary>
                /// Dropped when null.
                /// </summary>
                [JsonProperty(PropertyName = "DtlsEquityShareEndPrvYr", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsEquityShareEndPrvYrJSon> DtlsEquityShareEndPrvYr { get; set; }
                /// <summary>
                /// Application row. ShareTypeOthers and Aadhaar are optional; all other members are
                /// always written.
                /// </summary>
                public class DtlsEquityShareEndPrvYrJSon
                {
                    [JsonProperty(PropertyName = "ApplicantName", Required = Required.Default)]
                    public string ApplicantName { get; set; }
                    [JsonProperty(PropertyName = "ResidentialStatus", Required = Required.Default)]
                    public string ResidentialStatus { get; set; }
                    [JsonProperty(PropertyName = "ShareType", Required = Required.Default)]
                    public string ShareType { get; set; }
                    [JsonProperty(PropertyName = "ShareTypeOthers", Required = Required.Default)]
                    public string ShareTypeOthers { get; set; }
                    /// <summary>
                    /// Omits ShareTypeOthers when it is empty.
                    /// </summary>
                    public bool ShouldSerializeShareTypeOthers()
                    { if (string.IsNullOrEmpty(this.ShareTypeOthers)) return false; else return true; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    [JsonProperty(PropertyName = "Aadhaar", Required = Required.Default)]
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Drops Aadhaar for null or "".
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    { if (string.IsNullOrEmpty(this.Aadhaar)) return false; else return true; }
                    [JsonProperty(PropertyName = "ApplicationDate", Required = Required.Default)]
                    public string ApplicationDate { get; set; }
                    [JsonProperty(PropertyName = "NumberOfSharesApplied", Required = Required.Default)]
                    public long NumberOfSharesApplied { get; set; }
                    [JsonProperty(PropertyName = "ApplicationMoneyReceived", Required = Required.Default)]
                    public long ApplicationMoneyReceived { get; set; }
                    [JsonProperty(PropertyName = "FaceValuePerShare", Required = Required.Default)]
                    public long FaceValuePerShare { get; set; }
                    [JsonProperty(PropertyName = "ProposedIssuePrice", Required = Required.Default)]
                    public long ProposedIssuePrice { get; set; }
                }
                /// <summary>
                /// Dropped when null.
                /// </summary>
                [JsonProperty(PropertyName = "SHDtlsAnyTimePrevYearUC", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                public List<SHDtlsAnyTimePrevYearUCJSon> SHDtlsAnyTimePrevYearUC { get; set; }
                /// <summary>
                /// Past-shareholder row. Aadhaar and NewShareholderAadhaar are optional;
                /// NewShareholderPAN is always written.
                /// </summary>
                public class SHDtlsAnyTimePrevYearUCJSon
                {
                    [JsonProperty(PropertyName = "ShareholderName", Required = Required.Default)]
                    public string ShareholderName { get; set; }
                    [JsonProperty(PropertyName = "ResidentialStatus", Required = Required.Default)]
                    public string ResidentialStatus { get; set; }
                    [JsonProperty(PropertyName = "ShareType", Required = Required.Default)]
                    public string ShareType { get; set; }
                    [JsonProperty(PropertyName = "PAN", Required = Required.Default)]
                    public string PAN { get; set; }
                    [JsonProperty(PropertyName = "Aadhaar", Required = Required.Default)]
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Omits the shareholder's Aadhaar when it is empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    { if (string.IsNullOrEmpty(this.Aadhaar)) return false; else return true; }
                    [JsonProperty(PropertyName = "NumberOfSharesHeld", Required = Required.Default)]
                    public long NumberOfSharesHeld { get; set; }
                    [JsonProperty(PropertyName = "FaceValuePerShare", Required = Required.Default)]
                    public long FaceValuePerShare { get; set; }
                    [JsonProperty(PropertyName = "IssuePricePerShare", Required = Required.Default)]
                    public long IssuePricePerShare { get; set; }
                    [JsonProperty(PropertyName = "AmountReceived", Required = Required.Default)]
                    public long AmountReceived { get; set; }
                    [JsonProperty(PropertyName = "AcquisitionDate", Required = Required.Default)]
                    public string AcquisitionDate { get; set; }
                    [JsonProperty(PropertyName = "CeaseShareholderDate", Required = Required.Default)]
                    public string CeaseShareholderDate { get; set; }
                    [JsonProperty(PropertyName = "CessationMode", Required = Required.Default)]
                    public string CessationMode { get; set; }
                    [JsonProperty(PropertyName = "NewShareholderPAN", Required = Required.Default)]
                    public string NewShareholderPAN { get; set; }
                    [JsonProperty(PropertyName = "NewShareholderAadhaar", Required = Required.Default)]
                    public string NewShareholderAadhaar { get; set; }
                    /// <summary>
                    /// Drops NewShareholderAadhaar for null or "", independently of the
                    /// shareholder's own Aadhaar.
                    /// </summary>
                    public bool ShouldSerializeNewShareholderAadhaar()
                    { if (string.IsNullOrEmpty(this.NewShareholderAadhaar)) return false; else return true; }
                }
            }
        }
        /// <summary>
        /// Total-income computation. Nearly every member is an always-written long stored as given.
        /// No figure is computed from another, so GrossTotalIncome is not derived from GrossIncome
        /// and CurrentYearLoss.
        /// </summary>
        public class PartB_TIJSon
        {
            [JsonProperty(PropertyName = "VcCorpusSec11", Required = Required.Default)]
            public long VcCorpusSec11 { get; set; }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "VoluntaryContributions", Required = Required.Default)]
            public VoluntaryContributionsJSon VoluntaryContributions { get; set; }
            /// <summary>
            /// Wrapper with one long.
            /// </summary>
            public class VoluntaryContributionsJSon
            {
                [JsonProperty(PropertyName = "TotIncFromVC", Required = Required.Default)]
                public long TotIncFromVC { get; set; }
            }
            [JsonProperty(PropertyName = "AggregateIncomeUs1112", Required = Required.Default)]
            public long AggregateIncomeUs1112 { get; set; }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "TIDeductions", Required = Required.Default)]
            public TIDeductionsJSon TIDeductions { get; set; }
            /// <summary>
            /// Application and deduction figures. Three members are optional: DateOfFurnishing,
            /// AmtForCharitableUs111Number and AmtForCharitableUs111Date.
            /// </summary>
            public class TIDeductionsJSon
            {
                [JsonProperty(PropertyName = "AmtAppliedtForCharitablePurpose", Required = Required.Default)]
                public long AmtAppliedtForCharitablePurpose { get; set; }
                [JsonProperty(PropertyName = "AmtAppliedForRelegiousPurposeUs111A", Required = Required.Default)]
                public long AmtAppliedForRelegiousPurposeUs111A { get; set; }
                [JsonProperty(PropertyName = "AmtAppForCharitablePurposeRepayment", Required = Required.Default)]
                public long AmtAppForCharitablePurposeRepayment { get; set; }
                [JsonProperty(PropertyName = "AmtDeemedForCharitable", Required = Required.Default)]
                public long AmtDeemedForCharitable { get; set; }
                [JsonProperty(PropertyName = "ExercisedBfDueDateFlag", Required = Required.Default)]
                public string ExercisedBfDueDateFlag { get; set; }
                [JsonProperty(PropertyName = "DateOfFurnishing", Required = Required.Default)]
                public string DateOfFurnishing { get; set; }
                /// <summary>
                /// Omits DateOfFurnishing for null or "". ExercisedBfDueDateFlag above is written
                /// regardless.
                /// </summary>
                public bool ShouldSerializeDateOfFurnishing() { if (string.IsNullOrEmpty(this.DateOfFurnishing)) return false; else return true; }
                [JsonProperty(PropertyName = "AmtAccumulatedForCharitable", Required = Required.Default)]
                public long AmtAccumulatedForCharitable { get; set; }
                [JsonProperty(PropertyName = "AmtFulfilledUs11_2", Required = Required.Default)]
                public long AmtFulfilledUs11_2 { get; set; }
                [JsonProperty(PropertyName = "AmtForCharitableUs111", Required = Required.Default)]
                public long AmtForCharitableUs111 { get; set; }
                [JsonProperty(PropertyName = "AmtForCharitableUs111Number", Required = Required.Default)]
                public long AmtForCharitableUs111Number { get; set; }
                /// <summary>
                /// A long that is omitted at 0.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number()
                { if (this.AmtForCharitableUs111Number == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "AmtForCharitableUs111Date", Required = Required.Default)]
                public string AmtForCharitableUs111Date { get; set; }
                /// <summary>
                /// Drops the date when it is empty, independently of the number above.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Date()
                { if (string.IsNullOrEmpty(this.AmtForCharitableUs111Date)) return false; else return true; }
                /// <summary>
                /// Always written and not summed from the deduction lines.
                /// </summary>
                [JsonProperty(PropertyName = "TotalDeductions", Required = Required.Default)]
                public long TotalDeductions { get; set; }
            }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "TIAdditions", Required = Required.Default)]
            public TIAdditionsJSon TIAdditions { get; set; }
            /// <summary>
            /// Addition figures and a nested exemption block, all always written.
            /// </summary>
            public class TIAdditionsJSon
            {
                [JsonProperty(PropertyName = "IncChargeableUs11_1B", Required = Required.Default)]
                public long IncChargeableUs11_1B { get; set; }
                [JsonProperty(PropertyName = "IncChargeableUs11_3", Required = Required.Default)]
                public long IncChargeableUs11_3 { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "ExemptionUs11_13Dtl", Required = Required.Default)]
                public ExemptionUs11_13DtlJSon ExemptionUs11_13Dtl { get; set; }
                /// <summary>
                /// Two longs with no omission rules.
                /// </summary>
                public  class ExemptionUs11_13DtlJSon
                {
                    [JsonProperty(PropertyName = "AnonymousDonationVC", Required = Required.Default)]
                    public long AnonymousDonationVC { get; set; }
                    [JsonProperty(PropertyName = "OtherThanAD", Required = Required.Default)]
                    public long OtherThanAD { get; set; }
                }
                [JsonProperty(PropertyName = "IncChargeableUs12_2", Required = Required.Default)]
                public long IncChargeableUs12_2 { get; set; }
                [JsonProperty(PropertyName = "AmtDsllwblUs111RWS40AIA", Required = Required.Default)]
                public long AmtDsllwblUs111RWS40AIA { get; set; }
                [JsonProperty(PropertyName = "AmtDsllwblUs111RWS40A3", Required = Required.Default)]
                public long AmtDsllwblUs111RWS40A3 { get; set; }
                /// <summary>
                /// Stored as given, not summed.
                /// </summary>
                [JsonProperty(PropertyName = "TotalAdditions", Required = Required.Default)]
                public long TotalAdditions { get; set; }
            }
            [JsonProperty(PropertyName = "IncChargeableUs11_4", Required = Required.Default)]
            public long IncChargeableUs11_4 { get; set; }
            [JsonProperty(PropertyName = "TotalTI", Required = Required.Default)]
            public long TotalTI { get; set; }
            /// <summary>
            /// TotExemptionUs10_21to29 and the exemption figures after it are independent values,
            /// and none is totalled here.
            /// </summary>
            [JsonProperty(PropertyName = "TotExemptionUs10_21to29", Required = Required.Default)]
            public long TotExemptionUs10_21to29 { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs1021", Required = Required.Default)]
            public long ExemptionUs1021 { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_22B", Required = Required.Default)]
            public long ExemptionUs10_22B { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23A", Required = Required.Default)]
            public long ExemptionUs10_23A { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23AAA", Required = Required.Default)]
            public long ExemptionUs10_23AAA { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23B", Required = Required.Default)]
            public long ExemptionUs10_23B { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23EC", Required = Required.Default)]
            public long ExemptionUs10_23EC { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23ED", Required = Required.Default)]
            public long ExemptionUs10_23ED { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23EE", Required = Required.Default)]
            public long ExemptionUs10_23EE { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_29A", Required = Required.Default)]
            public long ExemptionUs10_29A { get; set; }
            /// <summary>
            /// Not computed from the exemption figures that follow it.
            /// </summary>
            [JsonProperty(PropertyName = "TotExemptionUs10_23Cto10_47", Required = Required.Default)]
            public long TotExemptionUs10_23Cto10_47 { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23Ciiiab", Required = Required.Default)]
            public long ExemptionUs10_23Ciiiab { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23Ciiiac", Required = Required.Default)]
            public long ExemptionUs10_23Ciiiac { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23Ciiiad", Required = Required.Default)]
            public long ExemptionUs10_23Ciiiad { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23Ciiiae", Required = Required.Default)]
            public long ExemptionUs10_23Ciiiae { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23D", Required = Required.Default)]
            public long ExemptionUs10_23D { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23DA", Required = Required.Default)]
            public long ExemptionUs10_23DA { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_23FB", Required = Required.Default)]
            public long ExemptionUs10_23FB { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_24", Required = Required.Default)]
            public long ExemptionUs10_24 { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_46", Required = Required.Default)]
            public long ExemptionUs10_46 { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs10_47", Required = Required.Default)]
            public long ExemptionUs10_47 { get; set; }
            [JsonProperty(PropertyName = "ExemptionOtherthenUs10", Required = Required.Default)]
            public long ExemptionOtherthenUs10 { get; set; }
            [JsonProperty(PropertyName = "IncomeChargeable11_3", Required = Required.Default)]
            public long IncomeChargeable11_3 { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs13_A", Required = Required.Default)]
            public long ExemptionUs13_A { get; set; }
            [JsonProperty(PropertyName = "ExemptionUs13_B", Required = Required.Default)]
            public long ExemptionUs13_B { get; set; }
            [JsonProperty(PropertyName = "IncomeFromHP", Required = Required.Default)]
            public long IncomeFromHP { get; set; }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "ProfBusGain", Required = Required.Default)]
            public ProfBusGainJSon ProfBusGain { get; set; }
            /// <summary>
            /// Wrapper with one long.
            /// </summary>
            public  class ProfBusGainJSon
            {
                [JsonProperty(PropertyName = "ProfGainNoSpecBus", Required = Required.Default)]
                public long ProfGainNoSpecBus { get; set; }
            }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "CapGain", Required = Required.Default)]
            public CapGainJSon CapGain { get; set; }
            /// <summary>
            /// Short-term and long-term wrappers plus a total that is not summed from them.
            /// </summary>
            public class CapGainJSon
            {
                [JsonProperty(PropertyName = "ShortTerm", Required = Required.Default)]
                public ShortTermJSon ShortTerm { get; set; }
                public class ShortTermJSon
                {
                    [JsonProperty(PropertyName = "TotalShortTerm", Required = Required.Default)]
                    public long TotalShortTerm { get; set; }
                }
                [JsonProperty(PropertyName = "LongTerm", Required = Required.Default)]
                public LongTermJSon LongTerm { get; set; }
                public class LongTermJSon
                {
                    [JsonProperty(PropertyName = "TotalLongTerm", Required = Required.Default)]
                    public long TotalLongTerm { get; set; }
                }
                [JsonProperty(PropertyName = "TotalCapGains", Required = Required.Default)]
                public long TotalCapGains { get; set; }
            }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "IncFromOS", Required = Required.Default)]
            public IncFromOSJSon IncFromOS { get; set; }
            /// <summary>
            /// Wrapper with one long.
            /// </summary>
            public class IncFromOSJSon
            {
                [JsonProperty(PropertyName = "TotIncFromOS", Required = Required.Default)]
                public long TotIncFromOS { get; set; }
            }
            [JsonProperty(PropertyName = "TotIncNotPart7And11Abv", Required = Required.Default)]
            public long TotIncNotPart7And11Abv { get; set; }
            [JsonProperty(PropertyName = "GrossIncome", Required = Required.Default)]
            public long GrossIncome { get; set; }
            [JsonProperty(PropertyName = "CurrentYearLoss", Required = Required.Default)]
            public long CurrentYearLoss { get; set; }
            [JsonProperty(PropertyName = "GrossTotalIncome", Required = Required.Default)]
            public long GrossTotalIncome { get; set; }
            [JsonProperty(PropertyName = "IncChargeTaxSplRate111A112", Required = Required.Default)]
            public long IncChargeTaxSplRate111A112 { get; set; }
            /// <summary>
            /// TotalIncome and the aggregate figures below are stored values with no derivation.
            /// </summary>
            [JsonProperty(PropertyName = "TotalIncome", Required = Required.Default)]
            public long TotalIncome { get; set; }
            [JsonProperty(PropertyName = "IncChargeableTaxSplRates", Required = Required.Default)]
            public long IncChargeableTaxSplRates { get; set; }
            [JsonProperty(PropertyName = "NetAgricultureIncomeOrOtherIncomeForRate", Required = Required.Default)]
            public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
            [JsonProperty(PropertyName = "AggregateIncome", Required = Required.Default)]
            public long AggregateIncome { get; set; }
            [JsonProperty(PropertyName = "DonationsUs115BBC", Required = Required.Default)]
            public long DonationsUs115BBC { get; set; }
            [JsonProperty(PropertyName = "IncChrgbleMaxMarginalRates", Required = Required.Default)]
            public long IncChrgbleMaxMarginalRates { get; set; }
        }
        /// <summary>
        /// Tax liability, taxes paid, refund and a flag. Every nested block is written even when
        /// null.
        /// </summary>
        public class PartB_TTIJSon
        {
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "ComputationOfTaxLiability", Required = Required.Default)]
            public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
            /// <summary>
            /// Tax, surcharge, cess, relief, interest and aggregate figures, all always written.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "TaxPayableOnTI", Required = Required.Default)]
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                /// <summary>
                /// Six tax amounts. TaxPayableOnTotInc is not computed from the others.
                /// </summary>
                public class TaxPayableOnTIJSon
                {
                    [JsonProperty(PropertyName = "TaxAtNormalRates", Required = Required.Default)]
                    public long TaxAtNormalRates { get; set; }
                    [JsonProperty(PropertyName = "TaxAtSpecialRates", Required = Required.Default)]
                    public long TaxAtSpecialRates { get; set; }
                    [JsonProperty(PropertyName = "DonationUs115BC", Required = Required.Default)]
                    public long DonationUs115BC { get; set; }
                    [JsonProperty(PropertyName = "TaxAtMarginalRate", Required = Required.Default)]
                    public long TaxAtMarginalRate { get; set; }
                    [JsonProperty(PropertyName = "RebateOnAgricultureInc", Required = Required.Default)]
                    public long RebateOnAgricultureInc { get; set; }
                    [JsonProperty(PropertyName = "TaxPayableOnTotInc", Required = Required.Default)]
                    public long TaxPayableOnTotInc { get; set; }
                }
                [JsonProperty(PropertyName = "Surcharge25ofSI", Required = Required.Default)]
                public long Surcharge25ofSI { get; set; }
                [JsonProperty(PropertyName = "SurchargeOnTaxPayable", Required = Required.Default)]
                public long SurchargeOnTaxPayable { get; set; }
                [JsonProperty(PropertyName = "TotalSurcharge", Required = Required.Default)]
                public long TotalSurcharge { get; set; }
                [JsonProperty(PropertyName = "EducationCess", Required = Required.Default)]
                public long EducationCess { get; set; }
                /// <summary>
                /// Not derived: TaxPayableOnTotInc 1000 with EducationCess 40 does not fill
                /// GrossTaxLiability with 1040.
                /// </summary>
                [JsonProperty(PropertyName = "GrossTaxLiability", Required = Required.Default)]
                public long GrossTaxLiability { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "TaxRelief", Required = Required.Default)]
                public TaxReliefJSon TaxRelief { get; set; }
                /// <summary>
                /// Two relief amounts and a total, all stored as given.
                /// </summary>
                public class TaxReliefJSon
                {
                    [JsonProperty(PropertyName = "Section90", Required = Required.Default)]
                    public long Section90 { get; set; }
                    [JsonProperty(PropertyName = "Section91", Required = Required.Default)]
                    public long Section91 { get; set; }
                    [JsonProperty(PropertyName = "TotTaxRelief", Required = Required.Default)]
                    public long TotTaxRelief { get; set; }
                }
                /// <summary>
                /// Always written, even when 0.
                /// </summary>
                [JsonProperty(PropertyName = "NetTaxLiability", Required = Required.Default)]
                public long NetTaxLiability { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "IntrstPay", Required = Required.Default)]
                public IntrstPayJSon IntrstPay { get; set; }
                /// <summary>
                /// Three interest amounts, a fee and a total, all always written.
                /// </summary>
                public class IntrstPayJSon
                {
                    [JsonProperty(PropertyName = "IntrstPayUs234A", Required = Required.Default)]
                    public long IntrstPayUs234A { get; set; }
                    [JsonProperty(PropertyName = "IntrstPayUs234B", Required = Required.Default)]
                    public long IntrstPayUs234B { get; set; }
                    [JsonProperty(PropertyName = "IntrstPayUs234C", Required = Required.Default)]
                    public long IntrstPayUs234C { get; set; }
                    [JsonProperty(PropertyName = "LateFilingFee234F", Required = Required.Default)]
                    public long LateFilingFee234F { get; set; }
                    [JsonProperty(PropertyName = "TotalIntrstPay", Required = Required.Default)]
                    public long TotalIntrstPay { get; set; }

                }
                /// <summary>
                /// Always written and stored as given.
                /// </summary>
                [JsonProperty(PropertyName = "AggregateTaxInterestLiability", Required = Required.Default)]
                public long AggregateTaxInterestLiability { get; set; }
            }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "TaxPaid", Required = Required.Default)]
            public TaxPaidJSon TaxPaid { get; set; }

            /// <summary>
            /// Breakdown of taxes paid plus the balance payable.
            /// </summary>
            public class TaxPaidJSon
            {
                [JsonProperty(PropertyName = "TaxesPaid", Required = Required.Default)]
                public TaxesPaidJSon TaxesPaid { get; set; }
                /// <summary>
                /// Four payment types and a total. TotalTaxesPaid is not summed.
                /// </summary>
                public class TaxesPaidJSon
                {
                    [JsonProperty(PropertyName = "AdvanceTax", Required = Required.Default)]
                    public long AdvanceTax { get; set; }
                    [JsonProperty(PropertyName = "TDS", Required = Required.Default)]
                    public long TDS { get; set; }
                    [JsonProperty(PropertyName = "TCS", Required = Required.Default)]
                    public long TCS { get; set; }
                    [JsonProperty(PropertyName = "SelfAssessmentTax", Required = Required.Default)]
                    public long SelfAssessmentTax { get; set; }
                    [JsonProperty(PropertyName = "TotalTaxesPaid", Required = Required.Default)]
                    public long TotalTaxesPaid { get; set; }
                }
                /// <summary>
                /// Stored as given and not computed from liability minus payments.
                /// </summary>
                [JsonProperty(PropertyName = "BalTaxPayable", Required = Required.Default)]
                public long BalTaxPayable { get; set; }
            }
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "Refund", Required = Required.Default)]
            public RefundJSon Refund { get; set; }
            /// <summary>
            /// Refund amounts and bank details.
            /// </summary>
            public class RefundJSon
            {
                [JsonProperty(PropertyName = "RefundDue", Required = Required.Default)]
                public long RefundDue { get; set; }
                [JsonProperty(PropertyName = "NetTaxPyblOn115TDInc", Required = Required.Default)]
                public long NetTaxPyblOn115TDInc { get; set; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "BankAccountDtls", Required = Required.Default)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
                /// <summary>
                /// A flag plus two optional account lists.
                /// </summary>
                public class BankAccountDtlsJSon
                {
                    [JsonProperty(PropertyName = "BankDtlsFlag", Required = Required.Default)]
                    public string BankDtlsFlag { get; set; }
                    /// <summary>
                    /// Dropped when null; an empty list writes [].
                    /// </summary>
                    [JsonProperty(PropertyName = "AddtnlBankDetails", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public List<AddtnlBankDetailsJSon> AddtnlBankDetails { get; set; }
                    /// <summary>
                    /// Domestic account row. All five members are strings, so account numbers keep
                    /// leading zeros.
                    /// </summary>
                    public class AddtnlBankDetailsJSon
                    {
                        [JsonProperty(PropertyName = "IFSCCode", Required = Required.Default)]
                        public string IFSCCode { get; set; }
                        [JsonProperty(PropertyName = "BankName", Required = Required.Default)]
                        public string BankName { get; set; }
                        [JsonProperty(PropertyName = "BankAccountNo", Required = Required.Default)]
                        public string BankAccountNo { get; set; }
                        [JsonProperty(PropertyName = "UseForDigitalRcptPymnt", Required = Required.Default)]
                        public string UseForDigitalRcptPymnt { get; set; }
                        [JsonProperty(PropertyName = "UseForRefund", Required = Required.Default)]
                        public string UseForRefund { get; set; }
                    }
                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [JsonProperty(PropertyName = "ForeignBankDetails", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
                    public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
                    /// <summary>
                    /// Foreign account row. CountryCode is a long here, while most other
                    /// CountryCode members in this model are strings.
                    /// </summary>
                    public class ForeignBankDetailsJSon
                    {
                        [JsonProperty(PropertyName = "SWIFTCode", Required = Required.Default)]
                        public string SWIFTCode { get; set; }
                        [JsonProperty(PropertyName = "BankName", Required = Required.Default)]
                        public string BankName { get; set; }
                        [JsonProperty(PropertyName = "CountryCode", Required = Required.Default)]
                        public long CountryCode { get; set; }
                        [JsonProperty(PropertyName = "IBAN", Required = Required.Default)]
                        public string IBAN { get; set; }
                    }
                }
            }
            /// <summary>
            /// Always written, null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "AssetOutsideIndiaFlg", Required = Required.Default)]
            public string AssetOutsideIndiaFlg { get; set; }
        }
        /// <summary>
        /// Tax payment list and its total.
        /// </summary>
        public class ScheduleITJSon
        {
            /// <summary>
            /// Dropped when null.
            /// </summary>
            [JsonProperty(PropertyName = "TaxPayment", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public List<TaxPaymentJSon> TaxPayment { get; set; }
            /// <summary>
            /// Payment row. BSRCode is a string, while the deposit row in Schedule115TD types the
            /// same key as a long.
            /// </summary>
            public class TaxPaymentJSon
            {
                [JsonProperty(PropertyName = "BSRCode", Required = Required.Default)]
                public string BSRCode { get; set; }
                [JsonProperty(PropertyName = "DateDep", Required = Required.Default)]
                public string DateDep { get; set; }
                [JsonProperty(PropertyName = "SrlNoOfChaln", Required = Required.Default)]
                public long SrlNoOfChaln { get; set; }
                [JsonProperty(PropertyName = "Amt", Required = Required.Default)]
                public long Amt { get; set; }
            }
            /// <summary>
            /// Always written and not summed from the rows.
            /// </summary>
            [JsonProperty(PropertyName = "TotalTaxPayments", Required = Required.Default)]
            public long TotalTaxPayments { get; set; }
        }
        /// <summary>
        /// Deduction list and its total.
        /// </summary>
        public class ScheduleTDS2JSon
        {
            /// <summary>
            /// Dropped when null.
            /// </summary>
            [JsonProperty(PropertyName = "TDSOthThanSalaryDtls", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
            /// <summary>
            /// Deduction row. Most numbers are omitted at 0 and most strings when empty;
            /// TANOfDeductor, TDSCreditName, TaxClaimedOwnHands and AmtCarriedFwd are always
            /// written.
            /// </summary>
            public class TDSOthThanSalaryDtlsJSon
            {
                [JsonProperty(PropertyName = "TDSCreditName", Required = Required.Default)]
                public string TDSCreditName { get; set; }
                [JsonProperty(PropertyName = "PANofOtherPerson", Required = Required.Default)]
                public string PANofOtherPerson { get; set; }
                /// <summary>
                /// Drops PANofOtherPerson for null or "".
                /// </summary>
                public bool ShouldSerializePANofOtherPerson()
                { if (string.IsNullOrEmpty(this.PANofOtherPerson)) return false; else return true; }
                /// <summary>
                /// Held as a long here, so it is written unquoted and any leading zero is lost.
                /// </summary>
                [JsonProperty(PropertyName = "AadhaarOfOtherPerson", Required = Required.Default)]
                public long AadhaarOfOtherPerson { get; set; }
                /// <summary>
                /// Omits AadhaarOfOtherPerson at 0.
                /// </summary>
                public bool ShouldSerializeAadhaarOfOtherPerson()
                { if (this.AadhaarOfOtherPerson == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "TANOfDeductor", Required = Required.Default)]
                public string TANOfDeductor { get; set; }
                /// <summary>
                /// An int in this row but a long in TDS3onOthThanSalDtlsJSon.
                /// </summary>
                [JsonProperty(PropertyName = "DeductedYr", Required = Required.Default)]
                public int DeductedYr { get; set; }
                /// <summary>
                /// Drops DeductedYr when it is 0.
                /// </summary>
                public bool ShouldSerializeDeductedYr()
                { if (this.DeductedYr == default(int)) return false; else return true; }
                [JsonProperty(PropertyName = "BroughtFwdTDSAmt", Required = Required.Default)]
                public long BroughtFwdTDSAmt { get; set; }

                /// <summary>
                /// Omits BroughtFwdTDSAmt at 0.
                /// </summary>
                public bool ShouldSerializeBroughtFwdTDSAmt()
                { if (this.BroughtFwdTDSAmt == default(long)) return false; else return true; }
                /// <summary>
                /// No NullValueHandling, so a null credit block is written as null.
                /// </summary>
                [JsonProperty(PropertyName = "TaxDeductCreditDtls", Required = Required.Default)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                /// <summary>
                /// Deducted and claimed amounts. All except TaxClaimedOwnHands are omitted at 0 or
                /// when empty.
                /// </summary>
                public class TaxDeductCreditDtlsJSon
                {
                    [JsonProperty(PropertyName = "TaxDeductedOwnHands", Required = Required.Default)]
                    public long TaxDeductedOwnHands { get; set; }
                    /// <summary>
                    /// Drops TaxDeductedOwnHands when it is 0.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    { if (this.TaxDeductedOwnHands == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "TaxDeductedIncome", Required = Required.Default)]
                    public long TaxDeductedIncome { get; set; }
                    /// <summary>
                    /// Omits TaxDeductedIncome at 0.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedIncome()
                    { if (this.TaxDeductedIncome == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "TaxDeductedTDS", Required = Required.Default)]
                    public long TaxDeductedTDS { get; set; }
                    /// <summary>
                    /// Drops TaxDeductedTDS when it is 0.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedTDS()
                    { if (this.TaxDeductedTDS == default(long)) return false; else return true; }
                    /// <summary>
                    /// No omission method, unlike its siblings, so TaxClaimedOwnHands 0 is still
                    /// written.
                    /// </summary>
                    [JsonProperty(PropertyName = "TaxClaimedOwnHands", Required = Required.Default)]
                    public long TaxClaimedOwnHands { get; set; }
                    [JsonProperty(PropertyName = "TaxClaimedIncome", Required = Required.Default)]
                    public long TaxClaimedIncome { get; set; }
                    /// <summary>
                    /// Omits TaxClaimedIncome at 0.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedIncome()
                    { if (this.TaxClaimedIncome == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "TaxClaimedTDS", Required = Required.Default)]
                    public long TaxClaimedTDS { get; set; }
                    /// <summary>
                    /// Drops TaxClaimedTDS when it is 0.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedTDS()
                    { if (this.TaxClaimedTDS == default(long)) return false; else return true; }
                    /// <summary>
                    /// A string in this class and a long in Taxdeductcreditdtls1, so the emptiness
                    /// tests differ: "" here, 0 there.
                    /// </summary>
                    [JsonProperty(PropertyName = "TaxClaimedSpouseOthPrsnPAN", Required = Required.Default)]
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    /// <summary>
                    /// Omits the PAN for null or "".
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    { if (string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
                }
                [JsonProperty(PropertyName = "GrossAmount", Required = Required.Default)]
                public long GrossAmount { get; set; }
                /// <summary>
                /// Drops GrossAmount when it is 0.
                /// </summary>
                public bool ShouldSerializeGrossAmount()
                { if (this.GrossAmount == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "HeadOfIncome", Required = Required.Default)]
                public string HeadOfIncome { get; set; }
                /// <summary>
                /// Omits HeadOfIncome for null or "".
                /// </summary>
                public bool ShouldSerializeHeadOfIncome()
                { if (string.IsNullOrEmpty(this.HeadOfIncome)) return false; else return true; }
                /// <summary>
                /// Always written, even when 0.
                /// </summary>
                [JsonProperty(PropertyName = "AmtCarriedFwd", Required = Required.Default)]
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// Stored as given, not summed from the rows.
            /// </summary>
            [JsonProperty(PropertyName = "TotalTDSonOthThanSals", Required = Required.Default)]
            public long TotalTDSonOthThanSals { get; set; }
        }
        /// <summary>
        /// Second deduction list and its total.
        /// </summary>
        public class ScheduleTDS3JSon
        {
            /// <summary>
            /// No NullValueHandling, unlike ScheduleTDS2's list, so an unassigned list is written
            /// as null.
            /// </summary>
            [JsonProperty(PropertyName = "TDS3onOthThanSalDtls", Required = Required.Default)]
            public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
            /// <summary>
            /// Deduction row with buyer or tenant identifiers. Its omission rules mirror
            /// TDSOthThanSalaryDtlsJSon, and it has no TANOfDeductor member.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                [JsonProperty(PropertyName = "TDSCreditName", Required = Required.Default)]
                public string TDSCreditName { get; set; }
                [JsonProperty(PropertyName = "PANofOtherPerson", Required = Required.Default)]
                public string PANofOtherPerson { get; set; }
                /// <summary>
                /// Drops PANofOtherPerson for null or "".
                /// </summary>
                public bool ShouldSerializePANofOtherPerson()
                { if (string.IsNullOrEmpty(this.PANofOtherPerson)) return false; else return true; }
                [JsonProperty(PropertyName = "AadhaarOfOtherPerson", Required = Required.Default)]
                public long AadhaarOfOtherPerson { get; set; }
                /// <summary>
                /// Omits AadhaarOfOtherPerson at 0.
                /// </summary>
                public bool ShouldSerializeAadhaarOfOtherPerson()
                { if (this.AadhaarOfOtherPerson == default(long)) return false; else return true; }
                /// <summary>
                /// Always written; there is no omission method for this PAN.
                /// </summary>
                [JsonProperty(PropertyName = "PANOfBuyerTenant", Required = Required.Default)]
                public string PANOfBuyerTenant { get; set; }
                [JsonProperty(PropertyName = "AadhaarOfBuyerTenant", Required = Required.Default)]
                public long AadhaarOfBuyerTenant { get; set; }
                /// <summary>
                /// Drops AadhaarOfBuyerTenant when it is 0.
                /// </summary>
                public bool ShouldSerializeAadhaarOfBuyerTenant()
                { if (this.AadhaarOfBuyerTenant == default(long)) return false; else return true; }
                /// <summary>
                /// A long here, while the matching member in ScheduleTDS2's row is an int.
                /// </summary>
                [JsonProperty(PropertyName = "DeductedYr", Required = Required.Default)]
                public long DeductedYr { get; set; }
                /// <summary>
                /// Omits DeductedYr at 0.
                /// </summary>
                public bool ShouldSerializeDeductedYr()
                { if (this.DeductedYr == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "BroughtFwdTDSAmt", Required = Required.Default)]
                public long BroughtFwdTDSAmt { get; set; }
                /// <summary>
                /// Drops BroughtFwdTDSAmt when it is 0.
                /// </summary>
                public bool ShouldSerializeBroughtFwdTDSAmt()
                { if (this.BroughtFwdTDSAmt == default(long)) return false; else return true; }
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "TaxDeductCreditDtls", Required = Required.Default)]
                public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
                /// <summary>
                /// Same deducted and claimed members as TaxDeductCreditDtlsJSon, with a long PAN
                /// member and an extra SpouseOthPrsnAadhaar string.
                /// </summary>
                public class Taxdeductcreditdtls1
                {
                    [JsonProperty(PropertyName = "TaxDeductedOwnHands", Required = Required.Default)]
                    public long TaxDeductedOwnHands { get; set; }
                    /// <summary>
                    /// Omits TaxDeductedOwnHands at 0.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    { if (this.TaxDeductedOwnHands == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "TaxDeductedIncome", Required = Required.Default)]
                    public long TaxDeductedIncome { get; set; }
                    /// <summary>
                    /// Drops TaxDeductedIncome when it is 0.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedIncome()
                    { if (this.TaxDeductedIncome == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "TaxDeductedTDS", Required = Required.Default)]
                    public long TaxDeductedTDS { get; set; }
                    /// <summary>
                    /// Omits TaxDeductedTDS at 0.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedTDS()
                    { if (this.TaxDeductedTDS == default(long)) return false; else return true; }
                    /// <summary>
                    /// Always written, matching the ScheduleTDS2 version.
                    /// </summary>
                    [JsonProperty(PropertyName = "TaxClaimedOwnHands", Required = Required.Default)]
                    public long TaxClaimedOwnHands { get; set; }
                    [JsonProperty(PropertyName = "TaxClaimedIncome", Required = Required.Default)]
                    public long TaxClaimedIncome { get; set; }
                    /// <summary>
                    /// Drops TaxClaimedIncome when it is 0.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedIncome()
                    { if (this.TaxClaimedIncome == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "TaxClaimedTDS", Required = Required.Default)]
                    public long TaxClaimedTDS { get; set; }
                    /// <summary>
                    /// Omits TaxClaimedTDS at 0.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedTDS()
                    { if (this.TaxClaimedTDS == default(long)) return false; else return true; }
                    /// <summary>
                    /// Typed as long here, so its ShouldSerialize method tests against 0 rather
                    /// than for an empty string.
                    /// </summary>
                    [JsonProperty(PropertyName = "TaxClaimedSpouseOthPrsnPAN", Required = Required.Default)]
                    public long TaxClaimedSpouseOthPrsnPAN { get; set; }
                    /// <summary>
                    /// Omits the member when it is 0.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    { if (this.TaxClaimedSpouseOthPrsnPAN == default(long)) return false; else return true; }
                    [JsonProperty(PropertyName = "SpouseOthPrsnAadhaar", Required = Required.Default)]
                    public string SpouseOthPrsnAadhaar { get; set; }
                    /// <summary>
                    /// Drops SpouseOthPrsnAadhaar for null or "".
                    /// </summary>
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    { if (string.IsNullOrEmpty(this.SpouseOthPrsnAadhaar)) return false; else return true; }

                }
                [JsonProperty(PropertyName = "GrossAmount", Required = Required.Default)]
                public long GrossAmount { get; set; }
                /// <summary>
                /// Omits GrossAmount at 0.
                /// </summary>
                public bool ShouldSerializeGrossAmount()
                { if (this.GrossAmount == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "HeadOfIncome", Required = Required.Default)]
                public string HeadOfIncome { get; set; }
                /// <summary>
                /// Drops HeadOfIncome when it is empty.
                /// </summary>
                public bool ShouldSerializeHeadOfIncome()
                { if (string.IsNullOrEmpty(this.HeadOfIncome)) return false; else return true; }
                /// <summary>
                /// Always written.
                /// </summary>
                [JsonProperty(PropertyName = "AmtCarriedFwd", Required = Required.Default)]
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// Stored as given.
            /// </summary>
            [JsonProperty(PropertyName = "TotalTDS3OnOthThanSal", Required = Required.Default)]
            public long TotalTDS3OnOthThanSal { get; set; }
        }
        /// <summary>
        /// Collection list and its total.
        /// </summary>
        public class ScheduleTCSJSon
        {
            /// <summary>
            /// Dropped when null.
            /// </summary>
            [JsonProperty(PropertyName = "TCSDetails", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public List<TCSDetailsJSon> TCSDetails { get; set; }
            /// <summary>
            /// Collection row. A collector block is written even when null; BroughtFwdTCSAmt and
            /// TotalTCS are optional, while the claimed and carried-forward amounts are always
            /// written.
            /// </summary>
            public class TCSDetailsJSon
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "EmployerOrDeductorOrCollectDetl", Required = Required.Default)]
                public EmployerordeductororcollectdetlJSon EmployerOrDeductorOrCollectDetl { get; set; }
                /// <summary>
                /// TAN and name strings are always written, and the year is optional.
                /// </summary>
                public class EmployerordeductororcollectdetlJSon
                {
                    [JsonProperty(PropertyName = "TAN", Required = Required.Default)]
                    public string TAN { get; set; }
                    [JsonProperty(PropertyName = "EmployerOrDeductorOrCollecterName", Required = Required.Default)]
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                    [JsonProperty(PropertyName = "TDSFinYr", Required = Required.Default)]
                    public long TDSFinYr { get; set; }
                    /// <summary>
                    /// Omits TDSFinYr at 0; a year like 2020 is written as a bare number.
                    /// </summary>
                    public bool ShouldSerializeTDSFinYr() { if (this.TDSFinYr == default(long)) return false; else return true; }

                }
                [JsonProperty(PropertyName = "BroughtFwdTCSAmt", Required = Required.Default)]
                public long BroughtFwdTCSAmt { get; set; }
                /// <summary>
                /// Drops BroughtFwdTCSAmt when it is 0.
                /// </summary>
                public bool ShouldSerializeBroughtFwdTCSAmt()
                { if (this.BroughtFwdTCSAmt == default(long)) return false; else return true; }
                [JsonProperty(PropertyName = "TotalTCS", Required = Required.Default)]
                public long TotalTCS { get; set; }
                /// <summary>
                /// Omits TotalTCS at 0, even though AmtTCSClaimedThisYear below is written at 0.
                /// </summary>
                public bool ShouldSerializeTotalTCS()
                { if (this.TotalTCS == default(long)) return false; else return true; }
                /// <summary>
                /// Both remaining amounts are always written and not derived from TotalTCS.
                /// </summary>
                [JsonProperty(PropertyName = "AmtTCSClaimedThisYear", Required = Required.Default)]
                public long AmtTCSClaimedThisYear { get; set; }
                [JsonProperty(PropertyName = "AmtCarriedFwd", Required = Required.Default)]
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// Stored as given, not summed from the rows.
            /// </summary>
            [JsonProperty(PropertyName = "TotalSchTCS", Required = Required.Default)]
            public long TotalSchTCS { get; set; }
        }
        /// <summary>
        /// Updated-return tax block. Every long is always written; the two payment schedules are
        /// dropped when null.
        /// </summary>
        public class PartB_ATIJson
        {
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "HeadOfInc", Required = Required.Default)]
            public HeadOfIncJson HeadOfInc { get; set; }
            /// <summary>
            /// Four income heads and a total that is not summed from them.
            /// </summary>
            public class HeadOfIncJson
            {
                [JsonProperty(PropertyName = "IncomeFromHP", Required = Required.Default)]
                public long IncomeFromHP { get; set; }
                [JsonProperty(PropertyName = "IncomeFromBP", Required = Required.Default)]
                public long IncomeFromBP { get; set; }
                [JsonProperty(PropertyName = "IncomeFromCG", Required = Required.Default)]
                public long IncomeFromCG { get; set; }
                [JsonProperty(PropertyName = "IncomeFromOS", Required = Required.Default)]
                public long IncomeFromOS { get; set; }
                [JsonProperty(PropertyName = "Total", Required = Required.Default)]
                public long Total { get; set; }
            }
            /// <summary>
            /// None of the following figures is computed here. For example, NetPayable is not
            /// derived from AggrLiabilityRefund or AddtnlIncTax.
            /// </summary>
            [JsonProperty(PropertyName = "LatestTotInc", Required = Required.Default)]
            public long LatestTotInc { get; set; }
            [JsonProperty(PropertyName = "UpdatedTotInc", Required = Required.Default)]
            public long UpdatedTotInc { get; set; }
            [JsonProperty(PropertyName = "AmtPayable", Required = Required.Default)]
            public long AmtPayable { get; set; }
            [JsonProperty(PropertyName = "AmtRefundable", Required = Required.Default)]
            public long AmtRefundable { get; set; }
            [JsonProperty(PropertyName = "LastAmtPayable", Required = Required.Default)]
            public long LastAmtPayable { get; set; }
            [JsonProperty(PropertyName = "Refund", Required = Required.Default)]
            public long Refund { get; set; }
            [JsonProperty(PropertyName = "TotRefund", Required = Required.Default)]
            public long TotRefund { get; set; }
            [JsonProperty(PropertyName = "FeeIncUS234F", Required = Required.Default)]
            public long FeeIncUS234F { get; set; }
            [JsonProperty(PropertyName = "RegAssessementTAX", Required = Required.Default)]
            public long RegAssessementTAX { get; set; }
            [JsonProperty(PropertyName = "AggrLiabilityRefund", Required = Required.Default)]
            public long AggrLiabilityRefund { get; set; }
            [JsonProperty(PropertyName = "AggrLiabilityNoRefund", Required = Required.Default)]
            public long AggrLiabilityNoRefund { get; set; }
            [JsonProperty(PropertyName = "AddtnlIncTax", Required = Required.Default)]
            public long AddtnlIncTax { get; set; }
            [JsonProperty(PropertyName = "NetPayable", Required = Required.Default)]
            public long NetPayable { get; set; }
            [JsonProperty(PropertyName = "TaxUS140B", Required = Required.Default)]
            public long TaxUS140B { get; set; }
            [JsonProperty(PropertyName = "TaxDue10_11", Required = Required.Default)]
            public long TaxDue10_11 { get; set; }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleIT1", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIT1Json ScheduleIT1 { get; set; }
            /// <summary>
            /// A payment wrapper plus a total.
            /// </summary>
            public class ScheduleIT1Json
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "TaxPayment1", Required = Required.Default)]
                public TaxPayment1Json TaxPayment1 { get; set; }
                /// <summary>
                /// Wrapper whose list shares ITTaxPaymentsJson with ScheduleIT2.
                /// </summary>
                public class TaxPayment1Json
                {
                    /// <summary>
                    /// No null rule of its own.
                    /// </summary>
                    [JsonProperty(PropertyName = "TaxPayments", Required = Required.Default)]
                    public List<ITTaxPaymentsJson> TaxPayments { get; set; }
                }
                /// <summary>
                /// Stored as given, not summed from the payments.
                /// </summary>
                [JsonProperty(PropertyName = "Total", Required = Required.Default)]
                public long Total { get; set; }
            }
            /// <summary>
            /// Omitted when null.
            /// </summary>
            [JsonProperty(PropertyName = "ScheduleIT2", Required = Required.Default, NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIT2Json ScheduleIT2 { get; set; }
            /// <summary>
            /// Same shape as ScheduleIT1Json, with the key "TaxPayment2".
            /// </summary>
            public class ScheduleIT2Json
            {
                /// <summary>
                /// Written as null when unset.
                /// </summary>
                [JsonProperty(PropertyName = "TaxPayment2", Required = Required.Default)]
                public TaxPayment2Json TaxPayment2 { get; set; }
                /// <summary>
                /// Wrapper that also uses ITTaxPaymentsJson.
                /// </summary>
                public class TaxPayment2Json
                {
                    [JsonProperty(PropertyName = "TaxPayments", Required = Required.Default)]
                    public List<ITTaxPaymentsJson> TaxPayments { get; set; }
                }
                /// <summary>
                /// Stored as given.
                /// </summary>
                [JsonProperty(PropertyName = "Total", Required = Required.Default)]
                public long Total { get; set; }
            }
            /// <summary>
            /// Shared by both payment schedules in this block. It differs from
            /// ScheduleITJSon.TaxPaymentJSon by its leading slno member.
            /// </summary>
            public class ITTaxPaymentsJson
            {
                /// <summary>
                /// Lowercase key "slno", written exactly as given. Nothing here numbers the rows.
                /// </summary>
                [JsonProperty(PropertyName = "slno", Required = Required.Default)]
                public long slno { get; set; }
                [JsonProperty(PropertyName = "BSRCode", Required = Required.Default)]
                public string BSRCode { get; set; }
                [JsonProperty(PropertyName = "DateDep", Required = Required.Default)]
                public string DateDep { get; set; }
                [JsonProperty(PropertyName = "SrlNoOfChaln", Required = Required.Default)]
                public long SrlNoOfChaln { get; set; }
                [JsonProperty(PropertyName = "Amt", Required = Required.Default)]
                public long Amt { get; set; }
            }
        }
        /// <summary>
        /// Declaration, date and place. Date and Place are plain strings.
        /// </summary>
        public class VerificationJSon
        {
            /// <summary>
            /// Written as null when unset.
            /// </summary>
            [JsonProperty(PropertyName = "Declaration", Required = Required.Default)]
            public DeclarationJSon Declaration { get; set; }
            /// <summary>
            /// Four strings, all always written.
            /// </summary>
            public class DeclarationJSon
            {
                [JsonProperty(PropertyName = "AssesseeVerName", Required = Required.Default)]
                public string AssesseeVerName { get; set; }
                [JsonProperty(PropertyName = "FatherName", Required = Required.Default)]
                public string FatherName { get; set; }
                [JsonProperty(PropertyName = "AssesseeVerPAN", Required = Required.Default)]
                public string AssesseeVerPAN { get; set; }
                [JsonProperty(PropertyName = "Capacity", Required = Required.Default)]
                public string Capacity { get; set; }
            }
            /// <summary>
            /// Date and Place are strings with no format check, always written.
            /// </summary>
            [JsonProperty(PropertyName = "Date", Required = Required.Default)]
            public string Date { get; set; }
            [JsonProperty(PropertyName = "Place", Required = Required.Default)]
            public string Place { get; set; }
        }
    }
}
