/*
 * Defines the object tree that Json.NET turns into, and reads back from, an ITR-2 return document:
 * a root holding "ITR", then "ITR2", then one property per section or schedule. Most optional data
 * is left out of the output in one of two ways. `NullValueHandling.Ignore` drops a section or list
 * that is null. Public `ShouldSerialize<Property>` methods drop empty strings, zero numbers, or
 * fields whose controlling flag rules them out. A few values, such as the form name, description
 * and assessment year, are preset by property initializers, so a freshly built object already
 * carries them. Nothing here computes or checks totals; the values are written exactly as the
 * caller sets them.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Linq;


namespace BriteRex.API21
{
    public partial class ITR2UMainJson
    {
        /// <summary>
        /// Root wrapper. It serializes as the key "ITR", and the actual return sits one level down
        /// under "ITR2".
        /// </summary>
        public ITRJson ITR { get; set; }
        public partial class ITRJson
        {
            public ITR2Json ITR2 { get; set; }
            /// <summary>
            /// Holds the return's sections in declaration order, which is also the order Json.NET
            /// writes them. Sections marked `NullValueHandling.Ignore` vanish when null. Unmarked
            /// ones (CreationInfo, Form_ITR2, PartA_GEN1, PartA_139_8A, ScheduleCYLA, ScheduleBFLA,
            /// PartB-TI, PartB_TTI, PartB-ATI, Verification) follow the serializer settings, which
            /// by default write a null as an explicit `null`.
            /// </summary>
            public class ITR2Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// The attribute-level setting overrides the serializer-wide one, so this schedule
                /// is omitted when null even if the caller's settings include nulls.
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
                /// These two schedules carry no ignore attribute. If left unset they still appear
                /// in the output as `null` under default settings, so callers normally populate
                /// them.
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
                /// The key "PartB-TI" contains a hyphen, which cannot appear in a C# identifier, so
                /// the attribute supplies the JSON name. Renaming the property alone would not
                /// change the output key.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// No rename attribute here, so this section is written with an underscore as
                /// "PartB_TTI", unlike its hyphenated neighbours.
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
                /// <summary>
                /// Same hyphenated-key mapping as PartB-TI, producing "PartB-ATI" in the JSON.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// Verification has no ignore attribute and is written even when null, whereas
                /// TaxReturnPreparer below is dropped when null.
                /// </summary>
                public VerificationJson Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
            }
            /// <summary>
            /// Only IntermediaryCity has an initializer. Every other string starts as null and,
            /// with no ShouldSerialize method, is written as `null` until the caller sets it.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                /// <summary>
                /// The initializer runs at construction. On deserialization Json.NET overwrites it
                /// when the key is present and keeps this default when the key is absent.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
            }
            /// <summary>
            /// All five values are preset, so a new instance already describes the form; callers
            /// only assign them to override. None can be suppressed, because there are no
            /// ShouldSerialize methods.
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                /// <summary>
                /// The year is a string, and the same literal is repeated as the default in
                /// PartA_139_8A. Changing one without the other makes the two sections disagree.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            public class PartA_GEN1Json
            {
                /// <summary>
                /// PersonalInfo and FilingStatus have no ignore attribute, so a null here is
                /// written as `null`.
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
                    /// Json.NET looks for a public bool method named "ShouldSerialize" plus the
                    /// property name and omits the property when it returns false. Unlike
                    /// `NullValueHandling.Ignore`, this also drops an empty string: both null and
                    /// "" are left out. Renaming the property without renaming this method silently
                    /// turns the check off.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                        return true;
                    }
                    /// <summary>
                    /// Both Aadhaar fields are tested on their own, so both, one, or neither may
                    /// appear.
                    /// </summary>
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                        return true;
                    }
                    /// <summary>
                    /// FirstName and MiddleName are dropped when empty. SurNameOrOrgName has no
                    /// check and is always written, as `null` if unset.
                    /// </summary>
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }
                        public bool ShouldSerializeFirstName()
                        {
                            if (string.IsNullOrEmpty(FirstName)) return false;
                            return true;
                        }
                        public string MiddleName { get; set; }
                        public bool ShouldSerializeMiddleName()
                        {
                            if (string.IsNullOrEmpty(MiddleName)) return false;
                            return true;
                        }
                        public string SurNameOrOrgName { get; set; }
                    }
                    /// <summary>
                    /// Fields without a ShouldSerialize method (ResidenceNo, LocalityOrArea,
                    /// CityOrTownOrDistrict, StateCode, CountryCode, CountryCodeMobile, MobileNo,
                    /// EmailAddress) are always written. Null strings and zero numbers therefore
                    /// show up literally.
                    /// </summary>
                    public class AddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName)) return false;
                            return true;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet)) return false;
                            return true;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Because an `int` cannot be null, 0 is the marker for "no pin code", and
                        /// the method below omits it. Being numeric, any leading zero in the digits
                        /// is not kept.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0) return false;
                            return true;
                        }
                        /// <summary>
                        /// ZipCode is tested separately from PinCode, so both, either or neither
                        /// can be emitted.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false;
                            return true;
                        }
                        /// <summary>
                        /// The whole Phone object is omitted when null. When present, STDcode is
                        /// written even if 0, and PhoneNo even if null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }
                        }
                        public int CountryCodeMobile { get; set; }
                        /// <summary>
                        /// MobileNo is a `long` because a ten-digit number such as 9876543210
                        /// exceeds the `int` maximum of 2,147,483,647. It has no ShouldSerialize
                        /// check, so an unset value goes out as 0.
                        /// </summary>
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary code and number are checked independently. For example,
                        /// CountryCodeMobileNoSec = 91 with MobileNoSec = 0 emits the code without
                        /// the number.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec == 0) return false;
                            return true;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec == 0) return false;
                            return true;
                        }
                        public string EmailAddress { get; set; }
                        public string EmailAddressSec { get; set; }
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSec)) return false;
                            return true;
                        }
                    }
                }
                /// <summary>
                /// Several fields here are gated by SeventhProvisio139. Only the exact string "N"
                /// suppresses them; null, "", "n" or any other value leaves them in the output.
                /// </summary>
                public class FilingStatusJson
                {
                    public int ReturnFileSec { get; set; }
                    public string NewTaxRegime { get; set; }
                    public string SeventhProvisio139 { get; set; }
                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    /// <summary>
                    /// The flag is written whenever SeventhProvisio139 is not "N", even if the flag
                    /// itself is null.
                    /// </summary>
                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        if (SeventhProvisio139 == "N") return false;
                        return true;
                    }
                    public long AmtSeventhProvisio139i { get; set; }
                    /// <summary>
                    /// The checks run in order, so "N" wins over everything. Trace:
                    /// SeventhProvisio139 "Y", amount 0, flag "Y" gives true and writes 0. The same
                    /// with flag "N" gives false and the field is omitted. An amount of 5000 with
                    /// flag "N" gives true, because a positive amount alone is enough.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        if (SeventhProvisio139 == "N") return false;
                        if (AmtSeventhProvisio139i > 0) return true;
                        if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true;
                        return false;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        if (SeventhProvisio139 == "N") return false;
                        return true;
                    }
                    public long AmtSeventhProvisio139ii { get; set; }
                    /// <summary>
                    /// Unlike the 139(i) amount, a positive value does not force output here; only
                    /// the flag does. For example, amount 300000 with flag "N" or null is omitted.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (SeventhProvisio139 == "N") return false;
                        if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true;
                        return false;
                    }
                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        if (SeventhProvisio139 == "N") return false;
                        return true;
                    }
                    public long AmtSeventhProvisio139iii { get; set; }
                    /// <summary>
                    /// Same rule as the 139(ii) amount: written only when SeventhProvisio139 is not
                    /// "N" and this flag is exactly "Y".
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        if (SeventhProvisio139 == "N") return false;
                        if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true;
                        return false;
                    }
                    /// <summary>
                    /// The notice and receipt fields each drop out when empty, checked
                    /// independently of ReturnFileSec or of each other.
                    /// </summary>
                    public string NoticeNo { get; set; }
                    public bool ShouldSerializeNoticeNo()
                    {
                        if (string.IsNullOrEmpty(NoticeNo)) return false;
                        return true;
                    }
                    public string NoticeDate { get; set; }
                    public bool ShouldSerializeNoticeDate()
                    {
                        if (string.IsNullOrEmpty(NoticeDate)) return false;
                        return true;
                    }
                    public string ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (string.IsNullOrEmpty(ReceiptNo)) return false;
                        return true;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate)) return false;
                        return true;
                    }
                    /// <summary>
                    /// ResidentialStatus has no check and is always written. ConditionsResStatus
                    /// below is dropped when empty.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string ConditionsResStatus { get; set; }
                    public bool ShouldSerializeConditionsResStatus()
                    {
                        if (string.IsNullOrEmpty(ConditionsResStatus)) return false;
                        return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }
                    /// <summary>
                    /// Both the wrapper and its list are ignored when null. An empty, non-null list
                    /// is still written as an empty array.
                    /// </summary>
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
                    /// Written only when greater than zero, so both 0 and negative values are left
                    /// out.
                    /// </summary>
                    public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        if (TotalPrStayIndiaPrevYr > 0) return true;
                        return false;
                    }
                    public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        if (TotalPrStayIndia4PrecYr > 0) return true;
                        return false;
                    }
                    /// <summary>
                    /// The two flags are always written. AssesseeRep is a separate object omitted
                    /// when null, and nothing here links it to AsseseeRepFlg: setting the flag does
                    /// not create the object.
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
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar)) return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// PortugeseCC5A and CompDirectorPrvYrFlg have no checks and are always
                    /// written.
                    /// </summary>
                    public string PortugeseCC5A { get; set; }
                    public string CompDirectorPrvYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }
                    public class CompDirectorPrvYrJson
                    {
                        /// <summary>
                        /// A null list is omitted, while an empty list serializes as []. Each entry
                        /// drops PAN and DIN individually when empty.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }
                        public class CompDirectorPrvYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; } 
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN)) return false;
                                return true;
                            }
                            public string SharesTypes { get; set; }
                            public string DIN { get; set; }
                            public bool ShouldSerializeDIN()
                            {
                                if (string.IsNullOrEmpty(DIN)) return false;
                                return true;
                            }
                        }
                    }
                    /// <summary>
                    /// As with the director section, the flag and the details object are set
                    /// independently. The object is omitted only when it is null.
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
                                if (string.IsNullOrEmpty(PAN)) return false;
                                return true;
                            }
                            /// <summary>
                            /// Share counts are `long` and most monetary amounts are `double`. None
                            /// of these numeric fields has a ShouldSerialize check, so unset values
                            /// are written as 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public double OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            public string DateOfSubscrPurchase { get; set; }
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(DateOfSubscrPurchase)) return false;
                                return true;
                            }
                            public double FaceValuePerShare { get; set; }
                            public long IssuePricePerShare { get; set; }
                            public double PurchasePricePerShare { get; set; }
                            public long ShrTrnfNumberOfShares { get; set; }
                            public double ShrTrnfSaleConsideration { get; set; }
                            public long ClsngBalNumberOfShares { get; set; }
                            public double ClsngBalCostOfAcquisition { get; set; }
                        }
                    }
                }
            }
            /// <summary>
            /// Its AssessmentYear default repeats the one in Form_ITR2Json. PAN and Name have no
            /// checks and are written even when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string AssessmentYear { get; set; } = "2021";
                public string PAN { get; set; }
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                    return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                    return true;
                }
                /// <summary>
                /// PreviouslyFiledForThisAY is always written. The 139(8A) variant below is dropped
                /// when empty, with no reference to the first field's value.
                /// </summary>
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false;
                    return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                /// <summary>
                /// Within this object only ITRForm can be dropped. AcknowledgementNo and
                /// OrigRetFiledDate are always written once the object exists.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm)) return false;
                        return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                /// <summary>
                /// Both strings are always written. UpdatingInc below is a separate object omitted
                /// only when null.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// The list has no ignore attribute, so a UpdatingInc object with a null list
                    /// writes "ReasonsForUpdatingIncDtls": null rather than omitting it.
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
                    /// <summary>
                    /// UnabsorbedDepreciation is always written. UDYear is dropped only when null,
                    /// whatever the string's value.
                    /// </summary>
                    public string UnabsorbedDepreciation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    public class UDYearJson
                    {
                        /// <summary>
                        /// Like the reasons list, this list is written as `null` when unset inside
                        /// a present UDYear. Each entry then drops its revised and updated return
                        /// fields when empty.
                        /// </summary>
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            public string RevisedReturnFile { get; set; }
                            public bool ShouldSerializeRevisedReturnFile()
                            {
                                if (string.IsNullOrEmpty(RevisedReturnFile)) return false;
                                return true;
                            }
                            public string UpdatedReturnFile { get; set; }
                            public bool ShouldSerializeUpdatedReturnFile()
                            {
                                if (string.IsNullOrEmpty(UpdatedReturnFile)) return false;
                                return true;
                            }
                        }
                    }
                }
            }
            public partial class ScheduleSJson
            {
                /// <summary>
                /// A null Salaries list removes the key entirely; each employer entry is one
                /// element of the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public partial class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// TANofEmployer is dropped when null or empty. NameOfEmployer and
                    /// NatureOfEmployment are always written.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer)) return false;
                        return true;
                    }
                    /// <summary>
                    /// AddressDetail and Salarys are each omitted when null, so an entry can carry
                    /// just the employer's name and nature of employment.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }
                    public partial class SalarysJson
                    {
                        /// <summary>
                        /// GrossSalary and Salary are always written, 0 included. NatureOfSalary is
                        /// dropped when null.
                        /// </summary>
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                    }
                }
                /// <summary>
                /// The schedule totals have no ShouldSerialize checks and are written as 0 when
                /// unset. Nothing here derives NetSalary or TotIncUnderHeadSalaries from the other
                /// fields, so the caller must fill them in consistently.
                /// </summary>
                public long TotalGrossSalary { get; set; }
                public long AllwncExtentExemptUs10 { get; set; }
                /// <summary>
                /// Only this breakdown object can be omitted; the matching total
                /// AllwncExtentExemptUs10 above is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public long NetSalary { get; set; }
                /// <summary>
                /// DeductionUS16 and the three component deductions are stored side by side with no
                /// link between them. Setting a component does not update the total.
                /// </summary>
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long TotIncUnderHeadSalaries { get; set; }
            }
        }
    }
}
