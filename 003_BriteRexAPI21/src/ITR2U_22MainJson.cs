/*
 * Defines the object graph that Newtonsoft.Json turns into and out of a return document: a root
 * holding ITR, which holds ITR2, whose properties are the return's sections, each a nested class
 * of plain properties. Nothing here computes values; callers fill the objects and the serializer
 * walks them top-down, writing keys in declaration order. Output shape is controlled in two ways:
 * NullValueHandling.Ignore drops a reference-typed section or list left null, and public
 * ShouldSerializeX methods, which Json.NET calls by naming convention before writing property X,
 * drop empty strings, zero numbers or whole groups of filing-status fields. Several of those
 * methods read other properties, so the values they test must be set before serializing.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2U_22MainJson
    {
        /// <summary>
        /// The single top-level key ITR; it has no ignore attribute, so whether a null value is
        /// written depends only on the serializer-wide null setting.
        /// </summary>
        public ITRJson ITR { get; set; }
        public partial class ITRJson
        {
            /// <summary>
            /// Every section of the form hangs off ITR2Json, so ITRJson is only a wrapper that adds
            /// one level of nesting to the output.
            /// </summary>
            public ITR2Json ITR2 {get;set;}
            
            /// <summary>
            /// Properties carry no Order values, so moving a property here moves its key in the
            /// emitted JSON.
            /// </summary>
            public class ITR2Json
            {
                /// <summary>
                /// CreationInfo, Form_ITR2, PartA_GEN1 and PartA_139_8A have no ignore attribute,
                /// so unlike most schedules below they are not dropped by a property-level rule
                /// when left null.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// Optional schedules use NullValueHandling.Ignore: leaving one null removes its
                /// key entirely instead of writing the key with a null value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGFor23Json ScheduleCGFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }
                /// <summary>
                /// ScheduleCYLA and ScheduleBFLA lack the ignore attribute, so a null value here
                /// follows the serializer-wide null setting rather than being dropped.
                /// </summary>
                public ScheduleCYLAJson ScheduleCYLA { get; set; }
                public ScheduleBFLAJson ScheduleBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCFLJson ScheduleCFL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVIAJson ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJson ScheduleAMT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJson ScheduleAMTC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSPIJson ScheduleSPI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJson ScheduleEI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule5A2014Json Schedule5A2014 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleALJson ScheduleAL { get; set; }
                /// <summary>
                /// A C# identifier cannot contain a hyphen, so JsonProperty maps this property to
                /// the key PartB-TI; renaming the C# property leaves the output key unchanged.
                /// PartB_ATI below works the same way.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// PartB_TTI has no JsonProperty name, so its key keeps the underscore, and it has
                /// no ignore attribute.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS1Json ScheduleTDS1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// Verification is always expected; TaxReturnPreparer and ScheduleESOP after it are
                /// dropped when null.
                /// </summary>
                public VerificationJson Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
            /// <summary>
            /// Header values are all plain strings with no format checks, so dates and version
            /// numbers appear exactly as the caller assigns them.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer runs on construction, so a new instance serializes this preset
                /// value unless overwritten; when deserializing, an incoming value replaces it and
                /// a missing key leaves it in place.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            /// <summary>
            /// Every field has an initializer, so a freshly constructed Form_ITR2Json serializes a
            /// complete form header without any assignment.
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                public string AssessmentYear { get; set; } = "2022";
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            public class PartA_GEN1Json
            {
                /// <summary>
                /// Neither PersonalInfo nor FilingStatus has an ignore attribute, so callers are
                /// expected to set both.
                /// </summary>
                public PersonalInfoJson PersonalInfo { get; set; }
                public FilingStatusJson FilingStatus { get; set; }
                public class PersonalInfoJson
                {
                    public AssesseenameJSON AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public AddressJSON Address { get; set; }
                    public string DOB { get; set; }
                    public string Status { get; set; }
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Returning false makes Json.NET skip AadhaarCardNo, so null and empty string
                    /// both leave the key out rather than writing an empty value; most optional
                    /// strings in this file use the same check.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Checked independently of AadhaarCardNo, so both keys, either one or neither
                    /// may be written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarEnrolmentId))
                            return false;
                        else
                            return true;
                    }
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }
                        /// <summary>
                        /// FirstName and MiddleName are each omitted when null or empty, so a
                        /// single-name person serializes with only SurNameOrOrgName.
                        /// </summary>
                        public bool ShouldSerializeFirstName()
                        {
                            if (string.IsNullOrEmpty(this.FirstName))
                                return false;
                            else
                                return true;
                        }
                        public string MiddleName { get; set; }
                        public bool ShouldSerializeMiddleName()
                        {
                            if (string.IsNullOrEmpty(MiddleName))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// SurNameOrOrgName has no ShouldSerialize method, so its key is written
                        /// even when empty.
                        /// </summary>
                        public string SurNameOrOrgName { get; set; }
                    }
                    public class AddressJSON
                    {
                        /// <summary>
                        /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and
                        /// CountryCode are always written; only ResidenceName and RoadOrStreet are
                        /// dropped when empty.
                        /// </summary>
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else
                                return true;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else
                                return true;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is an int and cannot be null, so ShouldSerializePinCode is the
                        /// only way to omit it and treats 0 as not provided. Example: 0 leaves the
                        /// key out, while 123456 writes it.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (this.PinCode == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ZipCode is checked on its own, independent of PinCode, so an address may
                        /// carry both, one or neither.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A null Phone drops the whole Phone object; when present, STDcode is an
                        /// int and is written even as 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }
                        }
                        /// <summary>
                        /// The primary mobile pair has no ShouldSerialize methods and is always
                        /// written, 0 included; MobileNo is long because values above 2,147,483,647
                        /// do not fit in int.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// Each secondary mobile field is tested alone. Example: a nonzero
                        /// CountryCodeMobileNoSec with MobileNoSec 0 writes the country code but
                        /// omits the number.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (this.CountryCodeMobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (this.MobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }
                        public string EmailAddress { get; set; }
                        /// <summary>
                        /// EmailAddress is always written; EmailAddressSec only when it has text.
                        /// </summary>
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
                /// Many ShouldSerialize methods here depend on SeventhProvisio139: when it is
                /// exactly "N" the three flag and amount pairs and clauseiv7provisio139i are
                /// omitted together. The == comparison is ordinal and case-sensitive, so null,
                /// empty, "n" or "Y" all leave those fields eligible for output.
                /// </summary>
                public class FilingStatusJson
                {
                    public int ReturnFileSec { get; set; }
                    /// <summary>
                    /// SeventhProvisio139 itself has no ShouldSerialize method and is always
                    /// written.
                    /// </summary>
                    public string SeventhProvisio139 { get; set; }
                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    /// <summary>
                    /// Writes the flag for any SeventhProvisio139 other than "N", even when the
                    /// flag itself is null.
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
                    /// Three-step rule: "N" suppresses; otherwise a positive amount is written;
                    /// otherwise it is written only when DepAmtAggAmtExcd1CrPrYrFlg is "Y".
                    /// Example: SeventhProvisio139 "Y", amount 0, flag "N" gives no key; the same
                    /// with flag "Y" writes 0; SeventhProvisio139 "N" with amount 500 gives no key.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else if (this.AmtSeventhProvisio139i > 0)
                            return true;
                        else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y")
                            return true;
                        else
                            return false;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else
                            return true;
                    }
                    public long AmtSeventhProvisio139ii { get; set; }
                    /// <summary>
                    /// Unlike the 139i amount, this one never looks at its own value: unless
                    /// SeventhProvisio139 is "N", it is written only when
                    /// IncrExpAggAmt2LkTrvFrgnCntryFlg is "Y". Example: amount 300000 with the flag
                    /// "N" is dropped, and amount 0 with the flag "Y" is written as 0.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else if (this.IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                            return true;
                        else
                            return false;
                    }
                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else
                            return true;
                    }
                    public long AmtSeventhProvisio139iii { get; set; }
                    /// <summary>
                    /// Same rule as the 139ii amount, keyed on IncrExpAggAmt1LkElctrctyPrYrFlg
                    /// instead.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else if (this.IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                            return true;
                        else
                            return false;
                    }
                    public string clauseiv7provisio139i { get; set; }
                    /// <summary>
                    /// The clause flag depends only on SeventhProvisio139, not on whether any
                    /// detail rows exist.
                    /// </summary>
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The details list is not tied to SeventhProvisio139: it is dropped only when
                    /// null, so a non-null list is written even when SeventhProvisio139 is "N".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                    public class clauseiv7provisio139iDtlsJson
                    {
                        public string clauseiv7provisio139iNature { get; set; }
                        public long clauseiv7provisio139iAmount { get; set; }
                    }
                    /// <summary>
                    /// NoticeNo, NoticeDate, ReceiptNo and OrigRetFiledDate are each omitted when
                    /// null or empty, with no check that they are set together.
                    /// </summary>
                    public string NoticeNo { get; set; }
                    public bool ShouldSerializeNoticeNo()
                    {
                        if (string.IsNullOrEmpty(NoticeNo))
                            return false;
                        else
                            return true;
                    }
                    public string NoticeDate { get; set; }
                    public bool ShouldSerializeNoticeDate()
                    {
                        if (string.IsNullOrEmpty(NoticeDate))
                            return false;
                        else
                            return true;
                    }
                    public string ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (string.IsNullOrEmpty(ReceiptNo))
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
                    /// <summary>
                    /// ResidentialStatus is always written; ConditionsResStatus only when it has
                    /// text.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string ConditionsResStatus { get; set; }
                    public bool ShouldSerializeConditionsResStatus()
                    {
                        if (string.IsNullOrEmpty(ConditionsResStatus))
                            return false;
                        else
                            return true;

                    }
                    /// <summary>
                    /// Two ignore levels: a null wrapper drops the key, while a non-null wrapper
                    /// whose list is null serializes as an empty object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }
                    public class JurisdictionResPrevYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<JurisdictionResPrevYrDtlsJson> JurisdictionResPrevYrDtls { get; set; }
                        public class JurisdictionResPrevYrDtlsJson
                        {
                            public string JurisdictionResidence { get; set; }
                            public string TIN { get; set; }
                        }
                    }
                    /// <summary>
                    /// Stay counts are written only when greater than zero, so both 0 and negative
                    /// values leave the key out.
                    /// </summary>
                    public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        if (TotalPrStayIndiaPrevYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        if (TotalPrStayIndia4PrecYr > 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Neither flag gates anything: AssesseeRep below is dropped only when null,
                    /// whatever AsseseeRepFlg holds.
                    /// </summary>
                    public string BenefitUs115HFlg { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    public class AssesseeRepJson
                    {

                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                        /// <summary>
                        /// RepName, RepCapacity, RepAddress and RepPAN are always written; only
                        /// RepAadhaar is dropped when empty.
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
                    /// PortugeseCC5A is always written; CompDirectorPrvYr is dropped only when
                    /// null, independent of CompDirectorPrvYrFlg.
                    /// </summary>
                    public string PortugeseCC5A { get; set; }
                    public string CompDirectorPrvYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }
                    public class CompDirectorPrvYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }
                        /// <summary>
                        /// In each directorship row PAN and DIN are optional; NameOfCompany,
                        /// CompanyType and SharesTypes are always written.
                        /// </summary>
                        public class CompDirectorPrvYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else
                                    return true;
                            }
                            public string SharesTypes { get; set; }
                            public string DIN { get; set; }
                            public bool ShouldSerializeDIN()
                            {
                                if (string.IsNullOrEmpty(DIN))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                    /// <summary>
                    /// HeldUnlistedEqShrPrYr is dropped only when null, whatever
                    /// HeldUnlistedEqShrPrYrFlg holds; a non-null wrapper with a null list becomes
                    /// an empty object.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                    public class HeldUnlistedEqShrPrYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Share counts are Int64 and most amounts double, so costs may carry
                            /// fractions while counts cannot; IssuePricePerShare is Int64 and holds
                            /// whole values only. Every numeric field is written even when zero,
                            /// since only PAN and DateOfSubscrPurchase have ShouldSerialize
                            /// methods.
                            /// </summary>
                            public Int64 OpngBalNumberOfShares { get; set; }
                            public double OpngBalCostOfAcquisition { get; set; }
                            public Int64 ShrAcqDurYrNumberOfShares { get; set; }
                            public string DateOfSubscrPurchase { get; set; }
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public double FaceValuePerShare { get; set; }
                            public Int64 IssuePricePerShare { get; set; }
                            public double PurchasePricePerShare { get; set; }
                            public Int64 ShrTrnfNumberOfShares { get; set; }
                            public double ShrTrnfSaleConsideration { get; set; }
                            public Int64 ClsngBalNumberOfShares { get; set; }
                            public double ClsngBalCostOfAcquisition { get; set; }

                        }
                    }
                    /// <summary>
                    /// The initializer makes every new instance carry "N", and with no
                    /// ShouldSerialize method the key is always written.
                    /// </summary>
                    public string NewTaxRegime { get; set; } = "N";
                }
            }
            /// <summary>
            /// PAN, Name, AssessmentYear and PreviouslyFiledForThisAY are always written; the
            /// Aadhaar fields follow the same empty-string rule as in PersonalInfo.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                public string AssessmentYear { get; set; }
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                /// <summary>
                /// PreviouslyFiledForThisAY_139_8A is left out when null or empty, independent of
                /// PreviouslyFiledForThisAY.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null Applicable_139_8A drops the object; when present, ITRForm is optional
                /// while AcknowledgementNo and OrigRetFiledDate are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                /// <summary>
                /// LaidOutIn_139_8A and ITRFormUpdatingInc have no ShouldSerialize methods and are
                /// always written.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// This list has no ignore attribute, so a UpdatingInc whose list is null
                    /// writes the key according to the serializer-wide null setting.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }
                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// UpdatedReturnDuringPeriod is always written; RetrntoRedCarriedFL below is
                /// dropped only when null.
                /// </summary>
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
                        /// The year list has no ignore attribute; in each row ReturnFiledEffectFlg
                        /// and ReturnType are omitted when empty while UnabsorbedDepreciationYear
                        /// is always written.
                        /// </summary>
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            public string ReturnFiledEffectFlg { get; set; }
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                else
                                    return true;
                            }
                            public string ReturnType { get; set; }
                            public bool ShouldSerializeReturnType()
                            {
                                if (string.IsNullOrEmpty(ReturnType))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }
            }
            public partial class ScheduleSJson
            {
                /// <summary>
                /// A null Salaries list drops the key; the Int64 totals below are plain
                /// auto-properties written even when zero, and nothing in them derives one total
                /// from another.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public Int64 TotalGrossSalary { get; set; }
                public Int64 AllwncExtentExemptUs10 { get; set; }
                /// <summary>
                /// The AllwncExemptUs10 object is dropped when null, independently of the
                /// AllwncExtentExemptUs10 number, which is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public Int64 Increliefus89A { get; set; }
                public Int64 NetSalary { get; set; }
            }
        }
    }
}
