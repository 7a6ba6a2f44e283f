/*
 * Defines the object model that Newtonsoft.Json serializes into the nested "ITR" → "ITR2" JSON
 * document for the ITR-2 form. Callers build an ITR2_22MainJson, fill the ITR.ITR2 graph (creation
 * info, form header, personal and filing data, schedules, totals) and hand the root to the
 * serializer. Which keys appear in the output is controlled in two ways:
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a reference-typed property
 * when it is null, and public ShouldSerializeX methods, which Json.NET looks up by name, drop
 * property X when they return false. No field is validated here, and nothing is computed beyond
 * those inclusion rules and a few property-initializer defaults.
 */
using Newtonsoft.Json;
using System.Collections.Generic; 
using System.Linq; 
using BriteRex.API21;
using System.Security.Cryptography;

#region Main JSON class
namespace BriteRex.API21
{
    public partial class ITR2_22MainJson
    {
        /// <summary>
        /// Root of the graph, written under the key "ITR". It has no null-handling attribute, so an
        /// unset value is written as "ITR": null rather than being left out.
        /// </summary>
        public ITRJson ITR { get; set; }

        #region Class ITRJson
        public partial class ITRJson
        {
            /// <summary>
            /// Written as "ITR": { "ITR2": ... }. Like the root, it is emitted as an explicit null
            /// when unset.
            /// </summary>
            public ITR2Json ITR2 { get; set; }
            #region Class ITR2Json
            /// <summary>
            /// Holds one property per section of the return. Properties without
            /// NullValueHandling.Ignore are always written, as JSON null when unset. These are
            /// CreationInfo, Form_ITR2, PartA_GEN1, ScheduleCYLA, ScheduleBFLA, PartB_TI, PartB_TTI
            /// and Verification. Every other section is left out of the output entirely when null.
            /// </summary>
            public class ITR2Json
            {
                /// <summary>
                /// No null-handling attribute, so leaving this unset produces "CreationInfo": null
                /// instead of dropping the key.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                /// <summary>
                /// The optional schedules in this block follow one pattern: assigning null removes
                /// the schedule's key from the JSON. An empty instance, by contrast, is still
                /// written with all of its default member values.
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
                /// ScheduleCYLA and ScheduleBFLA lack the Ignore attribute. Unlike the neighbouring
                /// schedules, they are emitted as null when not populated.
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
                /// The explicit name is needed because the JSON key contains a hyphen, which a C#
                /// identifier cannot. Without it the key would be written as "PartB_TI".
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// No attribute, so the key is "PartB_TTI" exactly as named, and it is written as
                /// null when unset.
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
                /// Always written, as null when unset, because it carries no null-handling
                /// attribute.
                /// </summary>
                public VerificationJson Verification { get; set; }


                /// <summary>
                /// TaxReturnPreparer and ScheduleESOP follow the optional pattern and are omitted
                /// when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }

            }

            #endregion Class ITR2Json
            #region Class CreationinfoJson
            /// <summary>
            /// Metadata about how the JSON was produced. All members are plain strings with no
            /// ShouldSerialize methods, so every key is written, as null when unassigned. The
            /// exception is IntermediaryCity, which has an initializer.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The property initializer gives this a non-null value on every new instance. It
                /// is therefore always present in the output unless a caller overwrites it.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";

            }
            #endregion Class CreationinfoJson
            /// <summary>
            /// Form header whose five strings all have initializers. A freshly constructed instance
            /// serializes a complete header without any assignments, and callers only need to
            /// overwrite values that differ.
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                public string AssessmentYear { get; set; } = "2022";
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            #region Class PartA_GEN1Json
            /// <summary>
            /// Groups personal details and filing status. Neither property has a null-handling
            /// attribute, so both keys appear, as null if unset.
            /// </summary>
            public class PartA_GEN1Json
            {
                #region Class PersonalInfoJson
                /// <summary>
                /// No null-handling attribute, so "PersonalInfo": null is written when this is not
                /// set.
                /// </summary>
                public PersonalInfoJson PersonalInfo { get; set; }
                public class PersonalInfoJson
                {
                    #region Class AssesseenameJSON
                    public AssesseenameJSON AssesseeName { get; set; }
                    /// <summary>
                    /// PAN has no ShouldSerialize method and is written even when null or empty.
                    /// </summary>
                    public string PAN { get; set; }
                    #region Class AddressJSON
                    public AddressJSON Address { get; set; }
                    #endregion Class AddressJSON

                    #region Class AssesseenameJSON
                    /// <summary>
                    /// Name parts. FirstName and MiddleName are dropped when null or empty, while
                    /// SurNameOrOrgName is always written.
                    /// </summary>
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }
                        /// <summary>
                        /// Json.NET calls ShouldSerializeFirstName before writing FirstName,
                        /// matching the method to the property by name. Renaming either one without
                        /// the other silently disables the check. Returns false for null or "",
                        /// true otherwise.
                        /// </summary>
                        public bool ShouldSerializeFirstName()
                        {
                            return string.IsNullOrEmpty(FirstName) ? false : true;
                        }
                        public string MiddleName { get; set; }
                        public bool ShouldSerializeMiddleName()
                        {
                            return string.IsNullOrEmpty(MiddleName) ? false : true;
                        }
                        /// <summary>
                        /// No ShouldSerialize method, so this key is present even when null.
                        /// </summary>
                        public string SurNameOrOrgName { get; set; }
                    }
                    #endregion Class AssesseenameJSON
                    #endregion Class AssesseenameJSON
                    #region Class AddressJSON
                    /// <summary>
                    /// Postal and contact details. Optional text parts are gated through
                    /// Shared.IsValidText or empty checks. Numeric contact fields use 0 to mean
                    /// "absent" and are dropped when they hold 0.
                    /// </summary>
                    public class AddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Inclusion depends only on Shared.IsValidText's result. The raw value,
                        /// including null or "", is passed to it unchecked.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            return Shared.IsValidText(ResidenceNo) ? true : false;
                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // Null and "" are rejected before Shared.IsValidText is called, so
                            // that method only ever sees non-empty text for ResidenceName and
                            // RoadOrStreet.
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else return Shared.IsValidText(ResidenceName) ? true : false;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else return Shared.IsValidText(RoadOrStreet) ? true : false;
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Same as ResidenceNo: the value goes to Shared.IsValidText without a
                            // prior null or empty check.
                            return Shared.IsValidText(LocalityOrArea) ? true : false;
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode have no gate and are
                        /// always written, as null when unset.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so 0 is the only way to mark it absent. For example,
                        /// an unset PinCode defaults to 0 and is omitted, while 110 is written as
                        /// 110.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            return PinCode == 0 ? false : true;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is a string and is dropped when null or empty. PinCode and
                        /// ZipCode are gated independently, so both can appear together.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            return string.IsNullOrEmpty(ZipCode) ? false : true;
                        }
                        #region Class Phone
                        /// <summary>
                        /// The landline object is optional and is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        #endregion Class Phone
                        /// <summary>
                        /// Both members are always written once a Phone object exists. STDcode is
                        /// written as 0 if not set.
                        /// </summary>
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }

                        }
                        /// <summary>
                        /// CountryCodeMobile and MobileNo have no gate, so an unset value is
                        /// written as 0 rather than omitted.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary country code is omitted when 0. It is gated separately
                        /// from MobileNoSec, so one can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            return CountryCodeMobileNoSec == 0 ? false : true;
                        }
                        public long MobileNoSec { get; set; }
                        /// <summary>
                        /// long, so 0 is the absent marker. Any non-zero value, including a
                        /// negative one, is written.
                        /// </summary>
                        public bool ShouldSerializeMobileNoSec()
                        {
                            return MobileNoSec == 0 ? false : true;
                        }
                        /// <summary>
                        /// The primary email is always written, as null when unset. Only the
                        /// secondary one below is dropped when empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSec { get; set; }
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            return string.IsNullOrEmpty(EmailAddressSec) ? false : true;
                        }

                    }
                    #endregion Class AddressJSON

                    /// <summary>
                    /// DOB is held as a plain string. No format is parsed or checked here, so
                    /// whatever text is assigned is written verbatim.
                    /// </summary>
                    public string DOB { get; set; }

                    public string Status { get; set; }

                    /// <summary>
                    /// Both Aadhaar fields are omitted when null or empty. Each is checked on its
                    /// own, so either, both or neither may appear.
                    /// </summary>
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        return string.IsNullOrEmpty(AadhaarCardNo) ? false : true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        return string.IsNullOrEmpty(AadhaarEnrolmentId) ? false : true;
                    }
                }
                #endregion Class PersonalInfoJson

                public FilingStatusJson FilingStatus { get; set; }
                #region Class FilingStatusJson
                /// <summary>
                /// Filing and residency details. Several fields are gated on SeventhProvisio139:
                /// when it is exactly "N", the three flags, the three amounts and
                /// clauseiv7provisio139i are dropped. Any other value, including null, lets them
                /// through to their own checks.
                /// </summary>
                public class FilingStatusJson
                {
                    /// <summary>
                    /// int with no gate, so it is written as 0 when unset.
                    /// </summary>
                    public int ReturnFileSec { get; set; }
                    /// <summary>
                    /// Master switch for the seventh-proviso group below. The comparison is ordinal
                    /// and case-sensitive against "N", so "n" or null does not suppress the group.
                    /// </summary>
                    public string SeventhProvisio139 { get; set; }
                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    /// <summary>
                    /// Written whenever SeventhProvisio139 is anything other than "N", even if this
                    /// flag itself is null.
                    /// </summary>
                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        return SeventhProvisio139 == "N" ? false : true;
                    }
                    public long AmtSeventhProvisio139i { get; set; }
                    /// <summary>
                    /// After the "N" check, the amount is written if it is positive or if
                    /// DepAmtAggAmtExcd1CrPrYrFlg is "Y". For example, with SeventhProvisio139 "Y",
                    /// amount 0 and flag "N", it is omitted. With amount 0 and flag "Y" it is
                    /// written as 0, and with amount 500 it is written regardless of the flag.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        return AmtSeventhProvisio139i > 0 ? true : DepAmtAggAmtExcd1CrPrYrFlg == "Y" ? true : false;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        return SeventhProvisio139 == "N" ? false : true;
                    }
                    public long AmtSeventhProvisio139ii { get; set; }
                    /// <summary>
                    /// Unlike the first amount, this one ignores its own value. After the "N" check
                    /// it is written only when IncrExpAggAmt2LkTrvFrgnCntryFlg is exactly "Y", so a
                    /// positive amount with flag "N" is dropped.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        return IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y" ? true : false;
                    }
                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        return SeventhProvisio139 == "N" ? false : true;
                    }
                    public long AmtSeventhProvisio139iii { get; set; }
                    /// <summary>
                    /// Same rule as the second amount, keyed on IncrExpAggAmt1LkElctrctyPrYrFlg
                    /// being exactly "Y".
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        return IncrExpAggAmt1LkElctrctyPrYrFlg == "Y" ? true : false;
                    }
                    public string clauseiv7provisio139i { get; set; }
                    /// <summary>
                    /// Gated only by the master switch, like the three flags above.
                    /// </summary>
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        return SeventhProvisio139 == "N" ? false : true;
                    }
                    /// <summary>
                    /// The details list is not gated by SeventhProvisio139. It is dropped only when
                    /// null, so a non-null list is written even when the proviso is "N".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                    public class clauseiv7provisio139iDtlsJson
                    {
                        public string clauseiv7provisio139iNature { get; set; }
                        public long clauseiv7provisio139iAmount { get; set; }
                    }
                    public string NoticeNo { get; set; }
                    /// <summary>
                    /// The notice and receipt fields below each disappear independently when null
                    /// or empty, and no field here requires another.
                    /// </summary>
                    public bool ShouldSerializeNoticeNo()
                    {
                        return string.IsNullOrEmpty(NoticeNo) ? false : true;
                    }
                    public string NoticeDate { get; set; }
                    public bool ShouldSerializeNoticeDate()
                    {
                        return string.IsNullOrEmpty(NoticeDate) ? false : true;
                    }
                    public string ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        return string.IsNullOrEmpty(ReceiptNo) ? false : true;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        return string.IsNullOrEmpty(OrigRetFiledDate) ? false : true;
                    }
                    /// <summary>
                    /// ResidentialStatus has no gate and is always written.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string ConditionsResStatus { get; set; }
                    /// <summary>
                    /// Omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeConditionsResStatus()
                    {
                        return string.IsNullOrEmpty(ConditionsResStatus) ? false : true;
                    }
                    /// <summary>
                    /// This object and its inner list are dropped only when null. An empty list is
                    /// written as [].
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
                    /// The day counts are written only when strictly positive. Both 0 and negative
                    /// values are omitted.
                    /// </summary>
                    public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        return TotalPrStayIndiaPrevYr > 0 ? true : false;
                    }
                    public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        return TotalPrStayIndia4PrecYr > 0 ? true : false;
                    }
                    /// <summary>
                    /// BenefitUs115HFlg and AsseseeRepFlg are always written.
                    /// </summary>
                    public string BenefitUs115HFlg { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// AssesseeRep is omitted only when null and is independent of AsseseeRepFlg.
                    /// Setting the flag does not by itself add or remove this object.
                    /// </summary>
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
                            return string.IsNullOrEmpty(RepAadhaar) ? false : true;
                        }
                    }
                    /// <summary>
                    /// PortugeseCC5A and CompDirectorPrvYrFlg are always written, as null when
                    /// unset.
                    /// </summary>
                    public string PortugeseCC5A { get; set; }
                    public string CompDirectorPrvYrFlg { get; set; }
                    /// <summary>
                    /// Included whenever non-null, independent of CompDirectorPrvYrFlg. In each
                    /// entry only PAN and DIN are dropped when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }
                    public class CompDirectorPrvYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }
                        public class CompDirectorPrvYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                return string.IsNullOrEmpty(PAN) ? false : true;
                            }
                            public string SharesTypes { get; set; }
                            public string DIN { get; set; }
                            public bool ShouldSerializeDIN()
                            {
                                return string.IsNullOrEmpty(DIN) ? false : true;
                            }
                        }
                    }
                    /// <summary>
                    /// The flag and the HeldUnlistedEqShrPrYr object below are serialized
                    /// independently of each other.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                    public class HeldUnlistedEqShrPrYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                        /// <summary>
                        /// One row per company. Apart from PAN and DateOfSubscrPurchase, which are
                        /// dropped when empty, every member has no gate.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                return string.IsNullOrEmpty(PAN) ? false : true;
                            }
                            /// <summary>
                            /// The numeric share columns have no gate and are written as 0 when
                            /// unset. Counts and IssuePricePerShare are long, so fractional input
                            /// is not representable there, while the cost, face value, price and
                            /// sale columns are double.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public double OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            public string DateOfSubscrPurchase { get; set; }
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                return string.IsNullOrEmpty(DateOfSubscrPurchase) ? false : true;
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
                    /// <summary>
                    /// Defaults to "N" on construction, so the key is always present unless a
                    /// caller explicitly assigns null.
                    /// </summary>
                    public string NewTaxRegime { get; set; } = "N";
                }
                #endregion Class FilingStatusJson
            }
            #endregion Class PartA_GEN1Json
            #region Schedule S
            public partial class ScheduleSJson
            {
                /// <summary>
                /// Each entry is one employer. The list is omitted when null, and an empty list is
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public partial class SalariesJson
                {
                    /// <summary>
                    /// NameOfEmployer and NatureOfEmployment are always written.
                    /// </summary>
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// TAN is dropped when null or empty.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        return string.IsNullOrEmpty(TANofEmployer) ? false : true;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }
                    /// <summary>
                    /// Salary components as whole numbers (long). Each amount has no gate and is
                    /// written as 0 when unset. Only the nature breakdowns and the
                    /// IncomeNotified89AType list are dropped when null.
                    /// </summary>
                    public class SalarysJson
                    {
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                        public long ValueOfPerquisites { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public long ProfitsinLieuOfSalary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }

                        /// <summary>
                        /// IncomeNotified89A and IncomeNotifiedOther89A are always written, even as
                        /// 0. Their detail list is optional.
                        /// </summary>
                        public long IncomeNotified89A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public long IncomeNotifiedOther89A { get; set; }
                    }
                    /// <summary>
                    /// The nested OthersIncDtlsJson types here and in NatureOfPerquisitesJson have
                    /// the same members but are separate types. An instance of one cannot be
                    /// assigned to the other's list.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                return string.IsNullOrEmpty(OthNatOfInc) ? false : true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                return string.IsNullOrEmpty(OthNatOfInc) ? false : true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                }
                /// <summary>
                /// The schedule-level totals have no gates and are written as 0 when unset. No
                /// member here sums Salaries, so each total holds whatever the caller assigns.
                /// </summary>
                public long TotalGrossSalary { get; set; }
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }

                /// <summary>
                /// These deduction and net amounts are likewise caller-supplied values. Nothing in
                /// this class derives them from one another.
                /// </summary>
                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long TotIncUnderHeadSalaries { get; set; }
            }
            #endregion Schedule S
        }
        #endregion Class ITRJson
    }
}
#endregion Main JSON class
