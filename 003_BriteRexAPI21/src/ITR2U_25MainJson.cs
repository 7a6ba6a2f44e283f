/*
 * Defines the object graph that Newtonsoft.Json turns into an ITR-2 form document: the root ITR
 * property holds ITR2, which holds creation info, the form header, general Part A data, the
 * PartA_139_8A block, the schedules and the Part B sections. A caller fills the graph and
 * serializes it, and nothing here runs on its own. While writing, Newtonsoft.Json calls each
 * ShouldSerialize method to decide whether the matching property's key appears. The omission rules
 * differ by field: some drop only null, some drop null or zero-length strings, some drop zero
 * numbers, some ask Shared.IsValidText, and one checks a sibling flag.
 */
using System.Collections.Generic;
using System.Linq;
using Newtonsoft;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {

        /// <summary>
        /// The single root key. It carries no Ignore attribute, so a null value here follows the
        /// serializer's null setting.
        /// </summary>
        public ITRJson ITR { get; set; }


        public partial class ITRJson
        {
            /// <summary>
            /// Adds one more level of nesting, so the written JSON reads ITR, then ITR2, then the
            /// sections; the property name gives the key.
            /// </summary>
            public ITR2Json ITR2 { get; set; }





            /// <summary>
            /// Holds each section of the form as one property, keyed by the property name except
            /// PartB-TI and PartB-ATI, which are renamed by attribute. Sections marked
            /// NullValueHandling.Ignore disappear from the JSON when left null, so a caller drops a
            /// whole schedule just by not creating it. Sections without that attribute, such as
            /// CreationInfo, Form_ITR2, PartA_GEN1, PartA_139_8A, ScheduleCYLA, ScheduleBFLA,
            /// PartB_TTI and Verification, follow the serializer's null setting instead.
            /// </summary>
            public class ITR2Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }

                public PartA_139_8AJson PartA_139_8A { get; set; }

                /// <summary>
                /// This schedule, and every later one with the same attribute, is written only when
                /// assigned; null means the key is absent, not present with a null value.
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
                /// ScheduleCYLA and ScheduleBFLA lack the Ignore attribute, so with
                /// Newtonsoft.Json's default Include setting they are written as null when unset.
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
                public Schedule80GGCJSon Schedule80GGC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DDJSon Schedule80DD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80UJSon Schedule80U { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EJSon Schedule80E { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEAJSon Schedule80EEA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEBJSon Schedule80EEB { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80CJSon Schedule80C { get; set; }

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
                /// "PartB-TI" cannot be a C# identifier, so this attribute maps the underscore
                /// property to the hyphenated key. Renaming the property leaves the key unchanged,
                /// while editing the string changes the output. No NullValueHandling is given, so a
                /// null value follows the serializer's setting.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// PartB_TTI keeps its own name as the key, underscore included, unlike the two
                /// Part B sections renamed to hyphens.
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
                /// Uses the same hyphen mapping as PartB-TI and is written as "PartB-ATI".
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// Has no Ignore attribute, so a null value follows the serializer's null setting.
                /// </summary>
                public VerificationJson Verification { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
            /// <summary>
            /// Metadata about how the JSON was produced. Every field is a plain string with no
            /// omission rule. IntermediaryCity starts as "Delhi", so it is written with that value
            /// unless a caller overwrites it.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// Kept as a string, so its format is whatever the caller supplies; nothing here
                /// checks or formats it.
                /// </summary>
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; } = "Delhi";
                /// <summary>
                /// Carried as supplied; nothing in this class computes it.
                /// </summary>
                public string Digest { get; set; }
            }
            /// <summary>
            /// Form header whose five fields all default to fixed strings. A new instance therefore
            /// already serializes a complete header naming ITR-2, AssessmentYear "2025" and version
            /// "Ver1.0".
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                /// <summary>
                /// Kept as a string rather than a number, so it is written quoted; a different year
                /// needs this default changed or a value assigned.
                /// </summary>
                public string AssessmentYear { get; set; } = "2025";
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            /// <summary>
            /// General Part A data, split into personal details and filing status. Neither property
            /// carries an Ignore attribute.
            /// </summary>
            public class PartA_GEN1Json
            {
                public PersonalInfoJson PersonalInfo { get; set; }
                public FilingStatusJson FilingStatus { get; set; }

                /// <summary>
                /// Identity, address and contact data. The ShouldSerialize methods inside drop
                /// optional fields that have no value.
                /// </summary>
                public class PersonalInfoJson
                {
                    public AssesseenameJSON AssesseeName { get; set; }

                    /// <summary>
                    /// PAN, DOB and Status have no omission rule, so they are written even when
                    /// empty. DOB is a string whose format comes from the caller.
                    /// </summary>
                    public string PAN { get; set; }
                    public AddressJSON Address { get; set; }
                    public string DOB { get; set; }
                    public string Status { get; set; }

                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method through its name pattern, ShouldSerialize
                    /// plus the property name, and skips AadhaarCardNo when it returns false. Both
                    /// null and zero-length text drop the key.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Name parts: first and middle names are optional, while SurNameOrOrgName has
                    /// no omission rule.
                    /// </summary>
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }
                        /// <summary>
                        /// Returns false for null or zero-length text, so a name given only as a
                        /// surname produces no FirstName key at all.
                        /// </summary>
                        public bool ShouldSerializeFirstName()
                        {
                            if (string.IsNullOrEmpty(FirstName))
                                return false;
                            else return true;

                        }
                        public string MiddleName { get; set; }
                        /// <summary>
                        /// Uses the same rule for MiddleName. The link to the property is by name
                        /// only, so renaming the property without renaming this method stops the
                        /// omission.
                        /// </summary>
                        public bool ShouldSerializeMiddleName()
                        {
                            if (string.IsNullOrEmpty(MiddleName))
                                return false;
                            else return true;

                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, so the key is present even when the value
                        /// is null or zero-length.
                        /// </summary>
                        public string SurNameOrOrgName { get; set; }

                    }

                    /// <summary>
                    /// Postal address plus phone and e-mail contacts. Text fields are dropped when
                    /// empty or when Shared.IsValidText rejects them, and numeric ones when zero.
                    /// </summary>
                    public class AddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Goes straight to Shared.IsValidText with no separate null or empty
                        /// check. Whatever that helper returns for such input decides whether
                        /// ResidenceNo is written.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else return false;
                        }

                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // The IsNullOrEmpty test runs first, so Shared.IsValidText only sees
                            // text with at least one character. A value the helper rejects is also
                            // left out rather than written.
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else if (Shared.IsValidText(ResidenceName))
                                return true;
                            else return false;

                        }

                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            // Uses the same two-step test as ResidenceName: empty text is dropped
                            // before Shared.IsValidText sees it, and text that fails the helper is
                            // dropped too.
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else if (Shared.IsValidText(RoadOrStreet))
                                return true;
                            else return false;
                        }


                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Like ResidenceNo, this relies on Shared.IsValidText alone, with no
                            // separate empty check.
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else return false;
                        }


                        /// <summary>
                        /// City, state code and country code have no omission rule and are written
                        /// as set.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// An int cannot be null, so 0 stands for "not given", and the method below
                        /// drops it.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            // Only 0 is dropped; any other number, negatives included, is written.
                            // For example, PinCode 123456 is written, while 0 leaves the key out.
                            if (PinCode == 0)
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// Skipped when null or zero-length. It is tested independently of PinCode,
                        /// so an address can carry either, both or neither.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// Landline block, left out entirely when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }

                        /// <summary>
                        /// The primary mobile code and number have no omission rule, so an unset
                        /// pair is written as 0 and 0.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }

                        /// <summary>
                        /// The secondary code and number are tested separately. Setting only
                        /// MobileNoSec writes the number without any CountryCodeMobileNoSec key.
                        /// </summary>
                        public int CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec == 0)
                                return false;
                            else return true;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            // 0 means absent and drops the MobileNoSec key; any other value is
                            // written.
                            if (MobileNoSec == 0)
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// The primary e-mail has no omission rule, whereas the secondary one below
                        /// is dropped when null or zero-length.
                        /// </summary>
                        public string EmailAddress { get; set; }

                        public string EmailAddressSec { get; set; }
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSec))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// STDcode is an int, so an unset code is written as 0. PhoneNo is a string
                        /// and keeps any leading zeros the caller gives it.
                        /// </summary>
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }

                        }
                    }
                }
                /// <summary>
                /// Filing status flags, amounts and detail blocks. Most optional members use a
                /// ShouldSerialize method that drops null, zero-length or zero values; one clause
                /// depends on another flag.
                /// </summary>
                public class FilingStatusJson
                {
                    /// <summary>
                    /// Defaults to "N", so this flag is written with that value unless assigned.
                    /// </summary>
                    public string OptOutNewTaxRegime { get; set; } = "N";
                    /// <summary>
                    /// An int with no omission rule; left unset, it is written as 0.
                    /// </summary>
                    public int ReturnFileSec { get; set; }
                    public string SeventhProvisio139 { get; set; }
                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    /// <summary>
                    /// Each flag and the amount after it are tested on their own, so a flag can be
                    /// written with no amount key and the reverse. The same holds for the two flag
                    /// and amount pairs that follow.
                    /// </summary>
                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
                            return false;
                        else return true;
                    }
                    public long AmtSeventhProvisio139i { get; set; }

                    /// <summary>
                    /// Zero means absent: AmtSeventhProvisio139i = 0 drops the key, while 1500
                    /// writes 1500.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        if (AmtSeventhProvisio139i == 0)
                            return false;
                        else return true;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {

                        if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
                            return false;
                        else return true;
                    }
                    public long AmtSeventhProvisio139ii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (AmtSeventhProvisio139ii == 0)
                            return false;
                        else return true;
                    }
                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg))
                            return false;
                        else return true;
                    }
                    public long AmtSeventhProvisio139iii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        if (AmtSeventhProvisio139iii == 0)
                            return false;
                        else return true;
                    }

                    public string clauseiv7provisio139i { get; set; }
                    /// <summary>
                    /// Unlike the other methods here, this one tests a different property. It drops
                    /// clauseiv7provisio139i only when SeventhProvisio139 is exactly "N", and never
                    /// looks at its own value. With SeventhProvisio139 set to "Y", null or "n", the
                    /// clause key is written, because the comparison is ordinal and case-sensitive.
                    /// </summary>
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// A list of nature and amount rows. Null omits the key, while an empty list is
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }


                    /// <summary>
                    /// The notice, receipt and original-filing fields below are each dropped when
                    /// null or zero-length. They are tested independently, so any subset can
                    /// appear.
                    /// </summary>
                    public string NoticeNo { get; set; }
                    public bool ShouldSerializeNoticeNo()
                    {
                        if (string.IsNullOrEmpty(NoticeNo))
                            return false;
                        else return true;
                    }
                    public string NoticeDate { get; set; }
                    public bool ShouldSerializeNoticeDate()
                    {
                        if (string.IsNullOrEmpty(NoticeDate))
                            return false;
                        else return true;
                    }
                    public string ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (string.IsNullOrEmpty(ReceiptNo))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// Kept as a string, so its date format is the caller's.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else return true;
                    }

                    /// <summary>
                    /// Has no omission rule and is written as set; ConditionsResStatus below is
                    /// optional.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string ConditionsResStatus { get; set; }
                    public bool ShouldSerializeConditionsResStatus()
                    {
                        if (string.IsNullOrEmpty(ConditionsResStatus))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// Optional block, absent when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }


                    /// <summary>
                    /// Tests &gt; 0 rather than != 0, so negative counts are dropped along with
                    /// zero: 120 is written, while 0 and -5 are not.
                    /// </summary>
                    public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        if (TotalPrStayIndiaPrevYr > 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// Uses the same &gt; 0 rule as the previous-year count.
                    /// </summary>
                    public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        if (TotalPrStayIndia4PrecYr > 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// Neither flag has an omission rule, so both are written even when unset.
                    /// </summary>
                    public string BenefitUs115HFlg { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// Absent when null. Nothing here ties this block to AsseseeRepFlg, so the flag
                    /// and the block are set separately.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    /// <summary>
                    /// Has no omission rule and is written as set.
                    /// </summary>
                    public string PortugeseCC5A { get; set; }

                    /// <summary>
                    /// FiiFpiFlag and SebiRegnNo are tested separately, and each is dropped when
                    /// null or zero-length.
                    /// </summary>
                    public string FiiFpiFlag { get; set; }
                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        if (string.IsNullOrEmpty(FiiFpiFlag))
                            return false;
                        else return true;
                    }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// A flag with no omission rule, followed by a detail block that is absent only
                    /// when null; the unlisted-shares pair below works the same way.
                    /// </summary>
                    public string CompDirectorPrvYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }

                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                    /// <summary>
                    /// Ignore drops only null, so an ItrFilingDueDate of zero length is still
                    /// written, unlike fields guarded by IsNullOrEmpty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ItrFilingDueDate { get; set; }
                    /// <summary>
                    /// Both strings inside are dropped when null or zero-length, so a non-null
                    /// LEIDtls with both fields empty is written as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJson LEIDtls { get; set; }

                    /// <summary>
                    /// One row of the clause list: a nature text and an amount, both written with
                    /// no omission rule.
                    /// </summary>
                    public class clauseiv7provisio139iDtlsJson
                    {

                        public string clauseiv7provisio139iNature { get; set; }
                        public long clauseiv7provisio139iAmount { get; set; }
                    }
                    public class LEIDtlsJson
                    {
                        public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            else return true;
                        }
                        public string ValidUptoDate { get; set; }
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// Wraps the list of jurisdiction and TIN rows one level down. A null list
                    /// drops its key, so an empty wrapper is written as {}.
                    /// </summary>
                    public class JurisdictionResPrevYrJson
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<JurisdictionResPrevYrDtlsJson> JurisdictionResPrevYrDtls { get; set; }
                        public class JurisdictionResPrevYrDtlsJson
                        {
                            /// <summary>
                            /// Neither field has an omission rule, so both are written even when
                            /// null.
                            /// </summary>
                            public string JurisdictionResidence { get; set; }
                            public string TIN { get; set; }


                        }
                    }
                    /// <summary>
                    /// Name, capacity, address and PAN have no omission rule once this block
                    /// exists; only RepAadhaar is optional.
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
                            else return true;
                        }
                    }
                    /// <summary>
                    /// Wrapper for the company rows, with the same nesting and null rule as the
                    /// jurisdiction list.
                    /// </summary>
                    public class CompDirectorPrvYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }
                        /// <summary>
                        /// One company row. PAN and DIN are dropped when null or zero-length, and
                        /// the other fields are written as set.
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
                                else return true;
                            }
                            public string SharesTypes { get; set; }
                            public string DIN { get; set; }
                            public bool ShouldSerializeDIN()
                            {
                                if (string.IsNullOrEmpty(DIN))
                                    return false;
                                else return true;
                            }
                        }
                    }
                    /// <summary>
                    /// Uses the same wrapper pattern as the company list.
                    /// </summary>
                    public class HeldUnlistedEqShrPrYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        /// <summary>
                        /// One holding row: opening balance, shares acquired during the year with
                        /// their date and prices, shares transferred with consideration, and
                        /// closing balance. No arithmetic links these fields here, and each value
                        /// is written exactly as set.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else return true;

                            }
                            /// <summary>
                            /// The numeric fields have no omission rule, so unset counts and
                            /// amounts appear as 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public double OpngBalCostOfAcquisition { get; set; }

                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            /// <summary>
                            /// The only optional field in the row, dropped when null or
                            /// zero-length.
                            /// </summary>
                            public string DateOfSubscrPurchase { get; set; }
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                    return false;
                                else return true;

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
            public partial class PartA_139_8AJson
            {
                /// <summary>
                /// PAN, Name and the plain flags have no omission rule, while the Aadhaar fields
                /// and the 139_8A answer are optional.
                /// </summary>
                public string PAN { get; set; }
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else return true;
                }

                /// <summary>
                /// Tested separately from AadhaarCardNo, so either, both or neither may be written.
                /// </summary>
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else return true;
                }

                public string PreviouslyFiledForThisAY { get; set; }
                /// <summary>
                /// Dropped when null or zero-length, whereas PreviouslyFiledForThisAY above is
                /// written regardless.
                /// </summary>
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else return true;
                }

                /// <summary>
                /// Optional block, absent when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }

                /// <summary>
                /// Neither string has an omission rule.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }

                /// <summary>
                /// This block and RetrntoRedCarriedFL below are each absent when null, independent
                /// of the flags beside them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public string UpdatedReturnDuringPeriod { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
            }
        }
    }
}
