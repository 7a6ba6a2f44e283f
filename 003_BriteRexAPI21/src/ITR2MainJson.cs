/*
 * Defines the object model that Json.NET turns into the JSON document for the ITR-2 form. The root
 * ITR2MainJson holds ITR, which holds ITR2, and each ITR2 property is one top-level section of
 * that document. Callers build these objects, fill them, and then serialize them. Nothing here
 * computes or checks totals. What the output contains is decided by two rules: properties marked
 * NullValueHandling.Ignore are left out when null, and ShouldSerializeX methods, which Json.NET
 * finds by name, drop a scalar when it is empty, zero, or switched off by a sibling flag. In
 * FilingStatus, several amounts are tied to the SeventhProvisio139 flag and their own Y flags.
 */
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR2MainJson
    {
        /// <summary>
        /// This property has no attribute, so it is written under the key "ITR". With default
        /// settings, a null value is written as null rather than left out.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            /// <summary>
            /// The single child that holds every form section. It has no null-ignore attribute, so
            /// a missing ITR2 is written as null.
            /// </summary>
            public ITR2Json ITR2 { get; set; }

            /// <summary>
            /// Each property becomes a JSON key named after the property, unless a JsonProperty
            /// attribute renames it. Sections marked Ignore can be left unassigned to drop them
            /// from the output.
            /// </summary>
            public class ITR2Json
            {
                /// <summary>
                /// CreationInfo, Form_ITR2 and PartA_GEN1 have no Ignore attribute, so they appear
                /// in the output even when null.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }

                /// <summary>
                /// NullValueHandling.Ignore leaves this key out when ScheduleS is null. An empty
                /// but non-null ScheduleSJson is still written, with all its scalar fields.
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
                /// ScheduleCYLA and ScheduleBFLA have no Ignore attribute, unlike their neighbours,
                /// so a null value is written as an explicit null.
                /// </summary>
                public ScheduleCYLAJson ScheduleCYLA { get; set; }
                public ScheduleBFLAJson ScheduleBFLA { get; set; }

                /// <summary>
                /// This property is left out when null, like most schedules.
                /// </summary>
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
                /// A C# identifier cannot contain a hyphen, so the attribute maps PartB_TI to the
                /// JSON key "PartB-TI". The next property, PartB_TTI, has no such mapping and keeps
                /// its underscore in the JSON key.
                /// </summary>
                [JsonProperty(PropertyName = "PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// This property has no attributes, so it is written as "PartB_TTI" and as null
                /// when unset.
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
                /// Verification is always written, even as null, because it has no Ignore
                /// attribute.
                /// </summary>
                public VerificationJson Verification { get; set; }

                /// <summary>
                /// The preparer block is left out completely when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

            }
            /// <summary>
            /// Metadata about who produced the JSON. All fields are plain strings, and no format or
            /// content check happens here.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// The value is held as a string and is never parsed, so the caller must supply it
                /// already in the required format.
                /// </summary>
                public string JSONCreationDate { get; set; } //:"10-01-2019"
                public string Digest { get; set; }
                /// <summary>
                /// A new instance starts with this fixed city name, so the value is serialized
                /// unless the caller overwrites it. Deserializing JSON that contains the key
                /// replaces it.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";

            }
            /// <summary>
            /// Every field has an initializer, so a newly constructed instance already serializes
            /// the full form identity without any assignment.
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                /// <summary>
                /// The year is kept as a string, so it is written as a quoted JSON string and not
                /// as a number.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
                public string FormVer { get; set; }  = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            public class PartA_GEN1Json
            {
                /// <summary>
                /// PersonalInfo and FilingStatus have no Ignore attribute and are written as null
                /// if unset.
                /// </summary>
                public PersonalInfoJson PersonalInfo { get; set; }
                public FilingStatusJson FilingStatus { get; set; }
                public class PersonalInfoJson
                {
                    public AssesseenameJSON AssesseeName { get; set; }

                    /// <summary>
                    /// PAN has no ShouldSerialize method, so it is always written, as null when
                    /// unset.
                    /// </summary>
                    public string PAN { get; set; }

                    public AddressJSON Address { get; set; }
                    /// <summary>
                    /// The date is a raw string, and the caller is responsible for its format.
                    /// </summary>
                    public string DOB { get; set; } //  :"2000-09-07"
                    public string Status { get; set; } //: "SM",
                    public string AadhaarCardNo { get; set; }

                    /// <summary>
                    /// Json.NET calls ShouldSerialize plus the property name before it writes a
                    /// property, and returning false leaves the key out. Null and "" are both left
                    /// out. If AadhaarCardNo is renamed, this method must be renamed with it, or
                    /// the filtering silently stops.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                    }

                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// This follows the same empty-string rule as AadhaarCardNo. The two checks are
                    /// independent, so both keys, one of them, or neither can appear.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                    }
                    /// <summary>
                    /// FirstName and MiddleName are left out when empty, while SurNameOrOrgName has
                    /// no filter and is always written.
                    /// </summary>
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }

                        public bool ShouldSerializeFirstName()
                        {
                            if (string.IsNullOrEmpty(FirstName)) return false; else return true;
                        }
                        public string MiddleName { get; set; }

                        public bool ShouldSerializeMiddleName()
                        {
                            if (string.IsNullOrEmpty(MiddleName)) return false; else return true;
                        }
                        public string SurNameOrOrgName { get; set; }
                    }
                    public class AddressJSON
                    {
                        /// <summary>
                        /// ResidenceNo has no filter, so it is written even when null. The next two
                        /// fields are left out when empty.
                        /// </summary>
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }

                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName)) return false; else return true;
                        }
                        public string RoadOrStreet { get; set; }

                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet)) return false; else return true;
                        }
                        public string LocalityOrArea { get; set; }
                        /// <summary>
                        /// LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode are
                        /// always written, as null when unset.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so an unset value is 0, and a code that starts with
                        /// zero would lose its leading digits.
                        /// </summary>
                        public int PinCode { get; set; }

                        public bool ShouldSerializePinCode()
                        {
                            // A zero PinCode is treated as absent. For example, PinCode = 0 drops
                            // the key, and PinCode = 110001 writes it. PinCode and ZipCode are
                            // filtered separately, so both can appear.
                            if (PinCode == 0) return false; else return true;
                        }
                        public string ZipCode { get; set; }

                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                        }

                        /// <summary>
                        /// Phone is left out when null. Inside it, STDcode and PhoneNo have no
                        /// filters.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public class PhoneJson
                        {
                            /// <summary>
                            /// STDcode is an int with no ShouldSerialize, so an unfilled Phone
                            /// object still writes STDcode as 0.
                            /// </summary>
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }
                        }
                        /// <summary>
                        /// CountryCodeMobile and MobileNo are always written, as 0 when unset.
                        /// MobileNo is a long because a ten-digit number such as 9,999,999,999 is
                        /// larger than int.MaxValue, which is 2,147,483,647.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// A zero code drops the key. This check does not look at MobileNoSec, so
                        /// the secondary code and the secondary number can each appear without the
                        /// other.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec == 0) return false; else return true;
                        }
                        public long MobileNoSec { get; set; }
                        /// <summary>
                        /// This follows the same zero rule for the secondary number.
                        /// </summary>
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec == 0) return false; else return true;
                        }
                        /// <summary>
                        /// The primary email is always written. The secondary one is left out when
                        /// empty.
                        /// </summary>
                        public string EmailAddress { get; set; }

                        public string EmailAddressSec { get; set; }
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSec)) return false; else return true;
                        }
                    }
                }

                /// <summary>
                /// Several amount fields here are shown or hidden from SeventhProvisio139 and
                /// per-item Y flags, not from their own values alone.
                /// </summary>
                public class FilingStatusJson
                {
                    /// <summary>
                    /// ReturnFileSec is an int with no filter, so it is written as 0 if the caller
                    /// never sets it.
                    /// </summary>
                    public int ReturnFileSec { get; set; }
                    public string NewTaxRegime { get; set; }
                    /// <summary>
                    /// SeventhProvisio139 acts as a master switch. Only the exact string "N" hides
                    /// the dependent fields. A value of null, "", "n" or "Y" all leave them
                    /// eligible.
                    /// </summary>
                    public string SeventhProvisio139 { get; set; }
                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        // The flag is written whenever SeventhProvisio139 is anything other than
                        // "N", including when the flag itself is null.
                        if (SeventhProvisio139 == "N") return false; else return true;
                    }
                    public long AmtSeventhProvisio139i { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        // If SeventhProvisio139 is "N", the amount is left out. Otherwise a
                        // positive amount is written. If the amount is 0 or negative, it is
                        // written only when DepAmtAggAmtExcd1CrPrYrFlg is "Y". For example, with
                        // the gate "Y" and an amount of 0, the key is left out when the flag is
                        // "N" and written as 0 when the flag is "Y".
                        if (SeventhProvisio139 == "N") return false; else if (AmtSeventhProvisio139i > 0) return true; else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true; else return false;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        // This is the same gate as the deposit flag: the field is hidden only when
                        // SeventhProvisio139 is "N".
                        if (SeventhProvisio139 == "N") return false; else return true;
                    }
                    public long AmtSeventhProvisio139ii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        // Unlike the first amount, the value itself is never checked here. The key
                        // appears only when its flag is "Y". For example, an amount of 50000 with
                        // the flag set to "N" is still left out.
                        if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true; else return false;
                    }
                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        // This flag is hidden only when SeventhProvisio139 is "N".
                        if (SeventhProvisio139 == "N") return false; else return true;
                    }
                    public long AmtSeventhProvisio139iii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        // This amount follows the second amount's rule: the gate must not be "N"
                        // and its own flag must be "Y", whatever the amount is.
                        if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true; else return false;
                    }
                    public string NoticeNo { get; set; }

                    /// <summary>
                    /// NoticeNo, NoticeDate, ReceiptNo and OrigRetFiledDate are each left out when
                    /// empty. No rule links them, so any subset can appear.
                    /// </summary>
                    public bool ShouldSerializeNoticeNo()
                    {
                        if (string.IsNullOrEmpty(NoticeNo)) return false; else return true;
                    }
                    public string NoticeDate { get; set; }
                    public bool ShouldSerializeNoticeDate()
                    {
                        if (string.IsNullOrEmpty(NoticeDate)) return false; else return true;
                    }
                    public string ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (string.IsNullOrEmpty(ReceiptNo)) return false; else return true;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate)) return false; else return true;
                    }

                    /// <summary>
                    /// ResidentialStatus has no filter. ConditionsResStatus, below it, is left out
                    /// when empty.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string ConditionsResStatus { get; set; }
                    public bool ShouldSerializeConditionsResStatus()
                    {
                        if (string.IsNullOrEmpty(ConditionsResStatus)) return false; else return true;
                    }

                    /// <summary>
                    /// A null object is left out. The inner list is also left out when null, but an
                    /// empty list is still written as [], because NullValueHandling only acts on
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }
                    public class JurisdictionResPrevYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<JurisdictionResPrevYrDtlsJson> JurisdictionResPrevYrDtls { get; set; }
                        public class JurisdictionResPrevYrDtlsJson
                        {
                            /// <summary>
                            /// JurisdictionResidence and TIN are always written for each entry in
                            /// the list.
                            /// </summary>
                            public string JurisdictionResidence { get; set; }
                            public string TIN { get; set; }
                        }
                    }
                    public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        // This check is > 0, not == 0, so a negative value is also left out, just
                        // like zero.
                        if (TotalPrStayIndiaPrevYr > 0) return true; else return false;
                    }
                    public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        // The same positive-only rule applies to the four-year total.
                        if (TotalPrStayIndia4PrecYr > 0) return true; else return false;
                    }
                    /// <summary>
                    /// BenefitUs115HFlg and AsseseeRepFlg are always written. Nothing links
                    /// AsseseeRepFlg to AssesseeRep, so the caller must keep the flag and the
                    /// object consistent.
                    /// </summary>
                    public string BenefitUs115HFlg { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    public class AssesseeRepJson
                    {
                        /// <summary>
                        /// Name, capacity, address and PAN are always written for a representative.
                        /// Only RepAadhaar is filtered.
                        /// </summary>
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar)) return false; else return true;
                        }
                    }
                    /// <summary>
                    /// PortugeseCC5A and CompDirectorPrvYrFlg have no filters. As with the
                    /// representative, the flag is not checked against the object below it.
                    /// </summary>
                    public string PortugeseCC5A { get; set; }
                    public string CompDirectorPrvYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }
                    public class CompDirectorPrvYrJson
                    {
                        /// <summary>
                        /// A null list is left out, but an empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }
                        public class CompDirectorPrvYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }

                            /// <summary>
                            /// In a directorship entry PAN is optional and dropped when empty,
                            /// unlike the always-written PAN in PersonalInfo.
                            /// </summary>
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN)) return false; else return true;
                            }
                            public string SharesTypes { get; set; }
                            public string DIN { get; set; }
                            /// <summary>
                            /// DIN is also left out when empty. The other fields in the entry are
                            /// always written.
                            /// </summary>
                            public bool ShouldSerializeDIN()
                            {
                                if (string.IsNullOrEmpty(DIN)) return false; else return true;
                            }
                        }
                    }
                    /// <summary>
                    /// No code ties this flag to the HeldUnlistedEqShrPrYr object.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                    public class HeldUnlistedEqShrPrYrJson
                    {
                        /// <summary>
                        /// A null list is left out, and an empty list is written as [].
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
                                if (string.IsNullOrEmpty(PAN)) return false; else return true;
                            }
                            /// <summary>
                            /// Share counts use long and most money amounts use double.
                            /// IssuePricePerShare is a long, so it can only hold whole values. None
                            /// of the numeric fields are filtered, so each is written as 0 when
                            /// unset.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public double OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            /// <summary>
                            /// The purchase date is the only filtered field in this entry, and it
                            /// is left out when empty.
                            /// </summary>
                            public string DateOfSubscrPurchase { get; set; }
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(DateOfSubscrPurchase)) return false; else return true;
                            }
                            public double FaceValuePerShare { get; set; }
                            public long IssuePricePerShare { get; set; }
                            public double PurchasePricePerShare { get; set; }
                            public long ShrTrnfNumberOfShares { get; set; }
                            public double ShrTrnfSaleConsideration { get; set; }
                            /// <summary>
                            /// The closing balance is stored as supplied and is not derived from
                            /// the opening, acquired and transferred counts.
                            /// </summary>
                            public long ClsngBalNumberOfShares { get; set; }
                            public double ClsngBalCostOfAcquisition { get; set; }
                        }
                    }
                }
            }

            /// <summary>
            /// The totals in this class are stored as given and are never computed from the
            /// Salaries list, so the caller must keep them consistent.
            /// </summary>
            public class ScheduleSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public long TotalGrossSalary { get; set; }
                /// <summary>
                /// AllwncExtentExemptUs10 is a scalar total, and AllwncExemptUs10 is the optional
                /// itemised breakdown. Nothing checks that the breakdown sums to the total.
                /// </summary>
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public long NetSalary { get; set; }
                /// <summary>
                /// All deduction and net figures are plain longs that are always written, as 0 when
                /// unset.
                /// </summary>
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long TotIncUnderHeadSalaries { get; set; }
                /// <summary>
                /// One entry per employer. Only the TAN and the two nested objects can be left out.
                /// </summary>
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }

                    /// <summary>
                    /// The employer TAN is left out when empty, while NameOfEmployer and
                    /// NatureOfEmployment are always written.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer)) return false; else return true;
                    }

                    /// <summary>
                    /// AddressDetail and Salarys are left out when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    /// <summary>
                    /// GrossSalary is stored next to its parts: Salary, ValueOfPerquisites and
                    /// ProfitsinLieuOfSalary. It is not computed from them.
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
                    }
                    /// <summary>
                    /// NatureOfSalary, NatureOfPerquisites and NatureOfProfitInLieuOfSalary each
                    /// declare their own nested OthersIncDtlsJson. These are three distinct types
                    /// with identical shapes, so an item built for one list cannot be added to
                    /// another without being copied into the other type.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc is left out when empty. NatureDesc and OthAmount are
                            /// always written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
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
                            /// <summary>
                            /// This follows the same empty-string rule as in the salary detail
                            /// class.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// This follows the same empty-string rule as in the other two detail
                            /// classes.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Holds the itemised exemptions behind AllwncExtentExemptUs10.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is left out when empty. SalNatureDesc and SalOthAmount
                        /// are always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc)) return false; else return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }
            }

            public partial class ScheduleHPJson
            {
                /// <summary>
                /// The list is left out when null, and an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// The JSON key is exactly the property name, so the spelling PassThroghIncome is
                /// what appears in the output. Changing the name changes the key. Both totals here
                /// are always written, as 0 when unset.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
            }
        }
    }
}
