// Classes and members that ITR2_23MainJson's callers use but only sibling years or returns declare; each is
// copied from the nearest one that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR2_23MainJson
    {
        // Taken from ITR2U_23MainJson (ITR2U_23MainJson.cs), the same year's other return, which declares it.
        /// <summary>
        /// This is the root wrapper, so the document serialises as an object with a single "ITR"
        /// key holding the "ITR2" object.
        /// </summary>
        public ITRJson ITR { get; set; }
    }
}

namespace BriteRex.API21
{
    public partial class ITR2_23MainJson
    {
        partial class ITRJson
        {
            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.cs), the same year's other return, which declares it.
            public ITR2Json ITR2 { get; set; }
            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.cs), the same year's other return, which declares it.
            // PartA_139_8A and PartB-ATI, which only the updated return (ITR2U) carries, are left out of this copy.
            public class ITR2Json
            {
                /// <summary>
                /// CreationInfo, Form_ITR2 and PartA_GEN1 have no NullValueHandling attribute, so
                /// under the serializer's default settings they are written as null when unset.
                /// ScheduleCYLA, ScheduleBFLA, PartB_TI, PartB_TTI and Verification are the same.
                /// Every other property in this class is omitted when null, so a caller drops an
                /// optional schedule's key from the output just by leaving it unset.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }

                /// <summary>
                /// NullValueHandling.Ignore drops the key on write when the value is null. On read,
                /// an explicit JSON null is skipped and the property keeps whatever it already
                /// held.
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
                public ScheduleVDAJson ScheduleVDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }

                /// <summary>
                /// Unlike most neighbouring schedules, ScheduleCYLA and ScheduleBFLA carry no
                /// attribute, so a null value here is written out as a null key rather than left
                /// out.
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
                /// The JSON key contains a hyphen, which a C# identifier cannot, so the attribute
                /// maps the underscore name to "PartB-TI" in both directions. With no
                /// NullValueHandling given, a null value is still written.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }

                public PartB_TTIJson PartB_TTI { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS1Json ScheduleTDS1 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                /// <summary>
                /// Although a blank line follows it, this attribute still binds to the ScheduleTDS3
                /// declaration below, because C# attaches an attribute to the next member whatever
                /// whitespace lies between them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ScheduleTDS3Json ScheduleTDS3 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }

                public VerificationJson Verification { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.cs), the same year's other return, which declares it.
            public class CreationinfoJson
            {
                /// <summary>
                /// None of these five strings has a ShouldSerialize method or an attribute, so each
                /// is written even when null or empty.
                /// </summary>
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }

                /// <summary>
                /// The initializer runs when the object is constructed. Deserializing input that
                /// lacks this key therefore keeps "Delhi", while input that has the key overwrites
                /// it.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";

            }
            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.cs), the same year's other return, which declares it.
            public class Form_ITR2Json
            {

                /// <summary>
                /// All five form-identity strings start with fixed values, so a newly constructed
                /// Form_ITR2Json already serializes complete without any caller assignment.
                /// Deserialized input that carries these keys replaces the defaults.
                /// </summary>
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                public string AssessmentYear { get; set; } = "2023";

                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";

            }
            // Taken from ITR2U_23MainJson (ITR2U_23MainJson.cs), the same year's other return, which declares it.
            public class PartA_GEN1Json
            {
                /// <summary>
                /// Neither child object has an attribute, so a null PersonalInfo or FilingStatus is
                /// written as a null key.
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
                    /// Json.NET finds a public bool method named ShouldSerialize plus the property
                    /// name by convention and calls it during serialization. A false result omits
                    /// the key. Both null and "" are dropped here, but a value of only spaces is
                    /// written, because IsNullOrEmpty does not trim.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                        else return true;
                    }

                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Gated the same way as AadhaarCardNo but independently, so either, both or
                    /// neither of the two Aadhaar keys can appear in the output.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                        else return true;
                    }
                    public class AssesseenameJSON
                    {

                        public string FirstName { get; set; }
                        public bool ShouldSerializeFirstName()
                        {
                            // An empty first name is dropped rather than written as "". MiddleName
                            // below behaves the same way, while SurNameOrOrgName has no gate and
                            // is always written.
                            if (string.IsNullOrEmpty(FirstName)) return false;
                            else return true;
                        }

                        public string MiddleName { get; set; }

                        public bool ShouldSerializeMiddleName()
                        {
                            if (string.IsNullOrEmpty(MiddleName)) return false;
                            else
                                return true;
                        }

                        public string SurNameOrOrgName { get; set; }
                    }

                    public class AddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        public bool ShouldSerializeResidenceNo()
                        {
                            // Only Shared.IsValidText decides here, with no IsNullOrEmpty check
                            // first. Whatever that helper returns for a null or empty string
                            // therefore decides whether the key is written.
                            if (Shared.IsValidText(ResidenceNo)) return true;
                            else return false;
                        }

                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // The IsNullOrEmpty test short-circuits first, so Shared.IsValidText
                            // is only ever called with a non-empty string for this field.
                            // RoadOrStreet below follows the same two-step order.
                            if (string.IsNullOrEmpty(ResidenceName)) return false;
                            else if (Shared.IsValidText(ResidenceName)) return true;
                            else return false;
                        }

                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet)) return false;
                            else if (Shared.IsValidText(RoadOrStreet)) return true;
                            else return false;

                        }

                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Like ResidenceNo, this field relies on Shared.IsValidText alone,
                            // without the separate empty check that ResidenceName and RoadOrStreet
                            // apply.
                            if (Shared.IsValidText(LocalityOrArea)) return true;
                            else return false;
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode have no gate, so they
                        /// are written even when null.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }

                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Because int defaults to 0, the value 0 stands for "not set", and
                        /// ShouldSerializePinCode drops it. A real PinCode value of 0 therefore
                        /// cannot be written.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0) return false;
                            else return true;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is gated separately from PinCode. If both are set, both keys are
                        /// written; if neither is set, neither is.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// A null Phone is omitted. When a PhoneJson is present, STDcode is written
                        /// even at 0 because it has no gate of its own.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }
                        }


                        /// <summary>
                        /// The primary mobile pair has no gate, so an unset CountryCodeMobile or
                        /// MobileNo is written as 0.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        /// <summary>
                        /// A long is used because a ten-digit number can exceed int.MaxValue
                        /// (2,147,483,647). For example, 9876543210 would overflow an int.
                        /// </summary>
                        public long MobileNo { get; set; }

                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary country code and number are gated independently. If
                        /// MobileNoSec is 9876543210 and CountryCodeMobileNoSec is left at 0, only
                        /// MobileNoSec is written.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec == 0) return false;
                            else return true;
                        }

                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec == 0) return false;
                            else return true;
                        }
                        public string EmailAddress { get; set; }
                        public string EmailAddressSec { get; set; }
                        /// <summary>
                        /// The primary EmailAddress has no gate and is always written. Only the
                        /// secondary address is dropped when null or empty.
                        /// </summary>
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSec)) return false;
                            else return true;
                        }

                    }
                }



                public class FilingStatusJson
                {
                    /// <summary>
                    /// ReturnFileSec is an int with no gate, so it is always written, including as
                    /// 0 when unset.
                    /// </summary>
                    public int ReturnFileSec { get; set; }

                    /// <summary>
                    /// SeventhProvisio139 is written unconditionally. It also controls whether
                    /// clauseiv7provisio139i is written further down.
                    /// </summary>
                    public string SeventhProvisio139 { get; set; }

                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }

                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// The test is != 0 rather than &gt; 0, so a negative amount is still written.
                    /// For example, -5 is emitted and 0 is dropped. The other two
                    /// AmtSeventhProvisio139 amounts follow the same rule.
                    /// </summary>
                    public long AmtSeventhProvisio139i { get; set; }

                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        if (AmtSeventhProvisio139i != 0) return true;
                        else return false;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg)) return false;
                        else return true;
                    }

                    public long AmtSeventhProvisio139ii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (AmtSeventhProvisio139ii != 0) return true;
                        else return false;
                    }

                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }

                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg)) return false;
                        else return true;
                    }

                    public long AmtSeventhProvisio139iii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        if (AmtSeventhProvisio139iii != 0) return true;
                        else return false;
                    }

                    /// <summary>
                    /// This field's own value plays no part in whether it is written; only
                    /// SeventhProvisio139 does.
                    /// </summary>
                    public string clauseiv7provisio139i { get; set; }
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        // The comparison is an exact, case-sensitive string equality. Only "N"
                        // suppresses the key, so "n", "Y" or a null SeventhProvisio139 all let it
                        // through. For example, a null SeventhProvisio139 together with a null
                        // clauseiv7provisio139i writes "clauseiv7provisio139i": null.
                        if (SeventhProvisio139 == "N") return false;
                        else return true;
                    }

                    /// <summary>
                    /// Only a null list is omitted. An empty list is still written as [], so a
                    /// caller who wants no key must leave the list null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                    public class clauseiv7provisio139iDtlsJson
                    {
                        public string clauseiv7provisio139iNature { get; set; }
                        public long clauseiv7provisio139iAmount { get; set; }
                    }
                    /// <summary>
                    /// NoticeNo, NoticeDate, ReceiptNo and OrigRetFiledDate are each dropped
                    /// independently when null or empty. Any combination of them can appear in the
                    /// output.
                    /// </summary>
                    public string NoticeNo { get; set; }
                    public bool ShouldSerializeNoticeNo()
                    {
                        if (string.IsNullOrEmpty(NoticeNo)) return false;
                        else return true;
                    }

                    public string NoticeDate { get; set; }
                    public bool ShouldSerializeNoticeDate()
                    {
                        if (string.IsNullOrEmpty(NoticeDate)) return false;
                        else return true;
                    }

                    public string ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (string.IsNullOrEmpty(ReceiptNo)) return false;
                        else return true;
                    }

                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// ResidentialStatus is always written, while ConditionsResStatus below is
                    /// dropped when null or empty.
                    /// </summary>
                    public string ResidentialStatus { get; set; }

                    public string ConditionsResStatus { get; set; }
                    public bool ShouldSerializeConditionsResStatus()
                    {
                        if (string.IsNullOrEmpty(ConditionsResStatus)) return false;
                        else return true;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }

                    /// <summary>
                    /// Here the test is &gt; 0, unlike the != 0 used for the AmtSeventhProvisio139
                    /// amounts, so a negative stay count is omitted just as 0 is. For example, -1
                    /// and 0 are dropped and 182 is written.
                    /// </summary>
                    public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        if (TotalPrStayIndiaPrevYr > 0) return true;
                        else return false;
                    }
                    public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        if (TotalPrStayIndia4PrecYr > 0) return true;
                        else return false;
                    }

                    public string BenefitUs115HFlg { get; set; }

                    /// <summary>
                    /// AsseseeRepFlg is always written, and the AssesseeRep object is omitted only
                    /// when null. No code here ties the flag's value to whether the object is set.
                    /// CompDirectorPrvYrFlg and HeldUnlistedEqShrPrYrFlg pair with their objects
                    /// the same way.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    public string PortugeseCC5A { get; set; }

                    /// <summary>
                    /// FiiFpiFlag and SebiRegnNo are gated separately, each dropped when null or
                    /// empty.
                    /// </summary>
                    public string FiiFpiFlag { get; set; }

                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        if (string.IsNullOrEmpty(FiiFpiFlag)) return false;
                        else return true;
                    }


                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo)) return false;
                        else return true;
                    }

                    public string CompDirectorPrvYrFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }

                    public string HeldUnlistedEqShrPrYrFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    /// <summary>
                    /// The default of "N" means the key is always present, even if a caller never
                    /// sets it. A deserialized value replaces the default.
                    /// </summary>
                    public string NewTaxRegime { get; set; } = "N";

                    /// <summary>
                    /// A JurisdictionResPrevYrJson whose list is null serializes as an empty object
                    /// {}, because only the inner list is omitted.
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

                    public class AssesseeRepJson
                    {
                        /// <summary>
                        /// RepName, RepCapacity, RepAddress and RepPAN are always written. Only
                        /// RepAadhaar is dropped when null or empty.
                        /// </summary>
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar)) return false;
                            else return true;
                        }
                    }

                    public class CompDirectorPrvYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }

                        public class CompDirectorPrvYrDtlsJson
                        {
                            /// <summary>
                            /// NameOfCompany, CompanyType, SharesTypes are written unconditionally,
                            /// while PAN and DIN are each dropped when null or empty.
                            /// </summary>
                            public string NameOfCompany { get; set; }

                            public string CompanyType { get; set; }

                            public string PAN { get; set; }

                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN)) return false;
                                else return true;
                            }


                            public string SharesTypes { get; set; }

                            public string DIN { get; set; }

                            public bool ShouldSerializeDIN()
                            {
                                if (string.IsNullOrEmpty(DIN)) return false;
                                else return true;
                            }


                        }
                    }

                    public class HeldUnlistedEqShrPrYrJson
                    {
                        /// <summary>
                        /// As with the other detail lists, a null list is omitted, but an empty
                        /// list is written as [].
                        /// </summary>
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
                                else return true;
                            }


                            /// <summary>
                            /// None of the numeric share fields has a gate, so each unset count or
                            /// amount is written as 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }

                            /// <summary>
                            /// Cost and consideration amounts are doubles and can carry fractions,
                            /// while share counts are longs and hold whole numbers only.
                            /// </summary>
                            public double OpngBalCostOfAcquisition { get; set; }

                            public long ShrAcqDurYrNumberOfShares { get; set; }

                            public string DateOfSubscrPurchase { get; set; }

                            /// <summary>
                            /// Only DateOfSubscrPurchase and PAN in this row can be dropped. Every
                            /// other field in the row is always written.
                            /// </summary>
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(DateOfSubscrPurchase)) return false;
                                else return true;
                            }

                            public double FaceValuePerShare { get; set; }

                            /// <summary>
                            /// IssuePricePerShare is a long, so it holds whole numbers only, unlike
                            /// the double-typed FaceValuePerShare and PurchasePricePerShare beside
                            /// it.
                            /// </summary>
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
        }
    }
}
