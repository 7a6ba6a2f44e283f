/*
 * Defines the object tree that Newtonsoft.Json turns into, or reads from, an ITR-2 return
 * document, with ITR2_25MainJson.ITR.ITR2 as the root that holds every part and schedule as a
 * property. Output is pruned in two ways. NullValueHandling.Ignore drops a reference property when
 * it is null. Public ShouldSerializeX methods, which Newtonsoft calls by name for property X, drop
 * a field when they return false, mostly for empty strings or zero numbers. Several classes start
 * with preset values, so a freshly built object already carries form metadata before any caller
 * fills it.
 */
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        /// <summary>
        /// Outer wrapper, so the JSON nests as {"ITR": {"ITR2": {...}}}. If ITR is null it has no
        /// NullValueHandling.Ignore, so the serializer's own settings decide whether "ITR": null is
        /// written.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            /// <summary>
            /// Only child of ITRJson. Callers must set it, along with ITR on the root, before any
            /// schedule reaches the output.
            /// </summary>
            public ITR2Json ITR2 { get; set; }

            /// <summary>
            /// Property order here sets the key order in the written JSON, because Newtonsoft
            /// follows declaration order when no JsonProperty Order is given. Reordering these
            /// properties reorders the output document.
            /// </summary>
            public class ITR2Json
            {
                /// <summary>
                /// CreationInfo, Form_ITR2 and PartA_GEN1 carry no NullValueHandling.Ignore. When
                /// left null they follow the serializer settings, which by default write an
                /// explicit null instead of omitting the key.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }

                /// <summary>
                /// Optional schedules use this attribute so a schedule that was never assigned is
                /// left out entirely. An assigned but empty schedule object is still written with
                /// its own fields.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCGFor23Json ScheduleCGFor23 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }
                /// <summary>
                /// ScheduleCYLA and ScheduleBFLA, like PartB_TTI and Verification further down,
                /// lack the ignore attribute. Unlike the optional schedules around them, they are
                /// emitted as null when unset under default settings.
                /// </summary>
                public ScheduleCYLAJson ScheduleCYLA { get; set; }
                public ScheduleBFLAJson ScheduleBFLA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCFLJson ScheduleCFL { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleVIAJson ScheduleVIA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DJson Schedule80D { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GJson Schedule80G { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGCJSon Schedule80GGC { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DDJSon Schedule80DD { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80UJSon Schedule80U { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EJSon Schedule80E { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EEAJSon Schedule80EEA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EEBJSon Schedule80EEB { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80CJSon Schedule80C { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTJson ScheduleAMT { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTCJson ScheduleAMTC { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSPIJson ScheduleSPI { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleEIJson ScheduleEI { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule5A2014Json Schedule5A2014 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleALJson ScheduleAL { get; set; }

                /// <summary>
                /// The JSON key must be "PartB-TI" with a hyphen, which is not a legal C#
                /// identifier, so the attribute maps it onto the PartB_TI property. Removing it
                /// would write "PartB_TI" instead. It sets no NullValueHandling, so a null PartB_TI
                /// follows the serializer settings.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// No JsonProperty here, so the key is the property name "PartB_TTI" with its
                /// underscore, unlike PartB-TI just above.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS1Json ScheduleTDS1 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }

                /// <summary>
                /// Verification has no ignore attribute, so it is written even when null under
                /// default settings, while TaxReturnPreparer below is dropped when null.
                /// </summary>
                public VerificationJson Verification { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }

            /// <summary>
            /// Holds string-only metadata about the generating software and the JSON itself. None
            /// of these fields has a ShouldSerialize method, so empty strings are written as "".
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// Every new CreationinfoJson starts with this city. Deserializing a document that
                /// contains IntermediaryCity overwrites it, and one that lacks the key keeps
                /// "Delhi".
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// All five fields are preset, so constructing Form_ITR2Json with no assignments
            /// already yields a complete form header. Callers only assign a field to override its
            /// preset.
            /// </summary>
            public class Form_ITR2Json
            {
                /// <summary>
                /// FormName, AssessmentYear and the two version strings are plain literals.
                /// Targeting another form or year means editing these presets, or overriding them
                /// after construction.
                /// </summary>
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                public string AssessmentYear { get; set; } = "2025";
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }

            /// <summary>
            /// Groups the filer's identity (PersonalInfo) and the filing circumstances
            /// (FilingStatus). Neither property is ignored when null.
            /// </summary>
            public class PartA_GEN1Json
            {
                public PersonalInfoJson PersonalInfo { get; set; }
                public FilingStatusJson FilingStatus { get; set; }

                /// <summary>
                /// Name, PAN, address, DOB and status are always written. Only AadhaarCardNo has a
                /// serialization condition.
                /// </summary>
                public class PersonalInfoJson
                {
                    public AssesseenameJSON AssesseeName { get; set; }

                    public string PAN { get; set; }

                    public AddressJSON Address { get; set; }
                    public string DOB { get; set; }
                    public string Status { get; set; }

                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this by its name to decide whether AadhaarCardNo is
                    /// written. Both null and "" drop the key, while a whitespace-only value such
                    /// as " " is still written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else return true;
                    }

                    /// <summary>
                    /// FirstName and MiddleName are dropped when null or empty. SurNameOrOrgName
                    /// has no such method, so it is always written, even as null or "".
                    /// </summary>
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }
                        public bool ShouldSerializeFirstName()
                        {
                            if (string.IsNullOrEmpty(FirstName))
                                return false;
                            else return true;
                        }
                        public string MiddleName { get; set; }
                        public bool ShouldSerializeMiddleName()
                        {
                            if (string.IsNullOrEmpty(MiddleName))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// The only name part with no ShouldSerialize method, so a null value
                        /// appears in the output as "SurNameOrOrgName": null under default
                        /// settings.
                        /// </summary>
                        public string SurNameOrOrgName { get; set; }
                    }

                    /// <summary>
                    /// Mixes two kinds of check. Some text fields are gated by Shared.IsValidText
                    /// and others only by IsNullOrEmpty, and PinCode and the secondary contact
                    /// numbers are dropped when they are zero.
                    /// </summary>
                    public class AddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Unlike ResidenceName below, there is no IsNullOrEmpty check before the
                        /// call, so what happens for a null or empty ResidenceNo rests entirely on
                        /// Shared.IsValidText.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else return false;
                        }

                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// The IsNullOrEmpty check runs first, so a null or "" ResidenceName is
                        /// dropped without ever reaching Shared.IsValidText. A non-empty value is
                        /// written only if IsValidText accepts it.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else if (Shared.IsValidText(ResidenceName))
                                return true;
                            else return false;
                        }

                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// Same two-step gate as ResidenceName. Empty or null is dropped first,
                        /// then Shared.IsValidText decides for non-empty text.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else if (Shared.IsValidText(RoadOrStreet))
                                return true;
                            else return false;
                        }
                        public string LocalityOrArea { get; set; }
                        /// <summary>
                        /// Gated only by Shared.IsValidText, like ResidenceNo, with no separate
                        /// empty check before it.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else return false;
                        }

                        public string CityOrTownOrDistrict { get; set; }
                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode have no conditions and
                        /// are always written, including as null or "".
                        /// </summary>
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Stored as int, so a leading zero in an entered code cannot survive, and
                        /// an unset PinCode reads as 0.
                        /// </summary>
                        public int PinCode { get; set; }

                        /// <summary>
                        /// Treats 0 as "no PIN". For example, PinCode 0 drops the key, while
                        /// PinCode 110001 writes it as a number.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0)
                                return false;
                            else return true;
                        }

                        public string ZipCode { get; set; }

                        /// <summary>
                        /// ZipCode is a string, so unlike PinCode it is dropped for null or ""
                        /// rather than for 0.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// Phone is left out of the output when null. An assigned PhoneJson always
                        /// writes both STDcode and PhoneNo.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }

                        public class PhoneJson
                        {
                            /// <summary>
                            /// An int with no condition, so an unset STDcode is written as 0.
                            /// </summary>
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }
                        }

                        /// <summary>
                        /// CountryCodeMobile and MobileNo have no ShouldSerialize method, so unset
                        /// values go out as 0. The secondary pair below is dropped at 0 instead.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }

                        /// <summary>
                        /// A long, since a 10-digit mobile number such as 9876543210 exceeds int's
                        /// maximum of 2147483647.
                        /// </summary>
                        public long MobileNo { get; set; }

                        public int CountryCodeMobileNoSec { get; set; }

                        /// <summary>
                        /// Dropped only at exactly 0. Any other value, negative included, is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec == 0)
                                return false;
                            else return true;
                        }

                        public long MobileNoSec { get; set; }
                        /// <summary>
                        /// Mirrors the secondary country-code check. At 0 the key is left out, and
                        /// any other value is written.
                        /// </summary>
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec == 0)
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// The primary email has no condition and is always written. The secondary
                        /// address below is dropped when null or "".
                        /// </summary>
                        public string EmailAddress { get; set; }

                        public string EmailAddressSec { get; set; }
                        /// <summary>
                        /// Newtonsoft calls this for EmailAddressSec. Both null and "" omit the
                        /// key.
                        /// </summary>
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSec))
                                return false;
                            else return true;
                        }
                    }
                }

                /// <summary>
                /// Most optional fields are paired with a ShouldSerialize method. String flags are
                /// dropped when null or "", most amounts when 0, and the stay-day counts unless
                /// they are positive.
                /// </summary>
                public class FilingStatusJson
                {
                    /// <summary>
                    /// An int with no condition, so it is always written, and 0 when unset.
                    /// </summary>
                    public int ReturnFileSec { get; set; }
                    public string SeventhProvisio139 { get; set; }
                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    /// <summary>
                    /// Each flag in this block (DepAmt..., IncrExp...Trv..., IncrExp...Elctrcty...)
                    /// is paired with an amount field below it. Flag and amount are decided
                    /// independently, so a flag can be written while its amount is dropped.
                    /// </summary>
                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
                            return false;
                        else return true;
                    }
                    public long AmtSeventhProvisio139i { get; set; }
                    /// <summary>
                    /// The test is != 0, so a negative amount such as -500 is still written. Only
                    /// exactly 0 omits it.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        // The other seventh-proviso amounts below use the same != 0 test, unlike
                        // the stay-day counts further on, which require > 0.
                        if (AmtSeventhProvisio139i != 0)
                            return true;
                        else return false;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// A long, same rule as AmtSeventhProvisio139i. It is written for any non-zero
                    /// value, negatives included.
                    /// </summary>
                    public long AmtSeventhProvisio139ii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (AmtSeventhProvisio139ii != 0)
                            return true;
                        else return false;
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
                        if (AmtSeventhProvisio139iii != 0)
                            return true;
                        else return false;
                    }
                    public string clauseiv7provisio139i { get; set; }
                    /// <summary>
                    /// Depends on SeventhProvisio139, not on this field's own value. The comparison
                    /// is case-sensitive and exact, so only "N" drops the key. "Y", "n", "" or null
                    /// all keep it, and it can be written as null.
                    /// </summary>
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// The list is dropped when null. An empty list is still written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }

                    /// <summary>
                    /// Each entry pairs a nature string with a long amount. Neither has a
                    /// condition, so a 0 amount is written.
                    /// </summary>
                    public class clauseiv7provisio139iDtlsJson
                    {
                        public string clauseiv7provisio139iNature { get; set; }
                        public long clauseiv7provisio139iAmount { get; set; }
                    }

                    /// <summary>
                    /// NoticeNo, NoticeDate, ReceiptNo and OrigRetFiledDate each drop themselves
                    /// when null or "". They are checked independently, so any subset may appear.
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
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// ResidentialStatus is always written. ConditionsResStatus, the next field, is
                    /// dropped when null or "".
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
                    /// Both the wrapper object and its Dtls list are dropped when null. A wrapper
                    /// holding an empty list writes {"JurisdictionResPrevYrDtls": []}.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }

                    /// <summary>
                    /// Both fields of each Dtls entry are always written, including when null.
                    /// </summary>
                    public class JurisdictionResPrevYrJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<JurisdictionResPrevYrDtlsJson> JurisdictionResPrevYrDtls { get; set; }

                        public class JurisdictionResPrevYrDtlsJson
                        {
                            public string JurisdictionResidence { get; set; }
                            public string TIN { get; set; }
                        }
                    }

                    public long TotalPrStayIndiaPrevYr { get; set; }
                    /// <summary>
                    /// The test is &gt; 0, so both 0 and negative day counts drop the key. For
                    /// example, -3 is omitted, while 182 is written.
                    /// </summary>
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        // Stricter than the != 0 test used for the seventh-proviso amounts, where
                        // a negative value would still be written.
                        if (TotalPrStayIndiaPrevYr > 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// A long day count with the same &gt; 0 rule as TotalPrStayIndiaPrevYr.
                    /// </summary>
                    public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        if (TotalPrStayIndia4PrecYr > 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// BenefitUs115HFlg and AsseseeRepFlg are always written. Nothing ties
                    /// AsseseeRepFlg to whether AssesseeRep is set.
                    /// </summary>
                    public string BenefitUs115HFlg { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// AssesseeRep is dropped only when null. Its name, capacity, address and PAN
                    /// are written whenever the object exists.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                        /// <summary>
                        /// Only RepAadhaar is optional inside AssesseeRepJson. It is dropped for
                        /// null or "".
                        /// </summary>
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar))
                                return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// PortugeseCC5A has no condition, so it is written even when null or "".
                    /// </summary>
                    public string PortugeseCC5A { get; set; }

                    /// <summary>
                    /// Category of Tax Payer : 1. FII 2. FPI 
                    /// </summary>
                    public string FiiFpiFlag { get; set; }
                    /// <summary>
                    /// Dropped for null or "". Any non-empty string is written, whether or not it
                    /// matches the categories in the summary.
                    /// </summary>
                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        if (string.IsNullOrEmpty(FiiFpiFlag))
                            return false;
                        else return true;
                    }

                    /// <summary>
                    /// SebiRegnNo is dropped when null or "", independently of FiiFpiFlag.
                    /// </summary>
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// The flag is always written. The detail object below is dropped only when
                    /// null, so the flag and the details can disagree.
                    /// </summary>
                    public string CompDirectorPrvYrFlg { get; set; }
                    /// <summary>
                    /// Same two-level pruning as the other wrappers. A null wrapper is omitted, and
                    /// a wrapper with a null list writes {}.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }

                    public class CompDirectorPrvYrJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }

                        /// <summary>
                        /// Company name, type and SharesTypes are always written. PAN and DIN are
                        /// dropped when null or "".
                        /// </summary>
                        public class CompDirectorPrvYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            /// <summary>
                            /// Newtonsoft matches this by name to the PAN property of this nested
                            /// class only. The same-named method in HeldUnlistedEqShrPrYrDtlsJson
                            /// governs that class's PAN.
                            /// </summary>
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else return true;
                            }
                            public string SharesTypes { get; set; }
                            public string DIN { get; set; }
                            /// <summary>
                            /// DIN is dropped when null or "".
                            /// </summary>
                            public bool ShouldSerializeDIN()
                            {
                                if (string.IsNullOrEmpty(DIN))
                                    return false;
                                else return true;
                            }
                        }
                    }

                    /// <summary>
                    /// The flag is written regardless of whether HeldUnlistedEqShrPrYr holds any
                    /// entries.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    /// <summary>
                    /// Omitted when null. A non-null wrapper with a null list writes an empty
                    /// object.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    public class HeldUnlistedEqShrPrYrJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        /// <summary>
                        /// Tracks one company's share holding for the year. Share counts are long
                        /// and every field except PAN and DateOfSubscrPurchase is always written,
                        /// so unset numbers appear as 0.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            /// <summary>
                            /// As in CompDirectorPrvYrDtlsJson, PAN is dropped for null or "".
                            /// </summary>
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else return true;
                            }
                            /// <summary>
                            /// Opening and closing share counts and their costs have no conditions
                            /// and are written even when 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public double OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            public string DateOfSubscrPurchase { get; set; }
                            /// <summary>
                            /// Dropped when null or "". All the price and count fields around it
                            /// are still written.
                            /// </summary>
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

                    /// <summary>
                    /// A string with NullValueHandling.Ignore. Null drops the key, but "" is
                    /// written as "".
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string ItrFilingDueDate { get; set; }

                    /// <summary>
                    /// LEIDtls is dropped when null. Inside it, each field is dropped separately
                    /// when null or "", so an object with both blank writes {}.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LEIDtlsJson LEIDtls { get; set; }

                    /// <summary>
                    /// The two fields are pruned independently, so a number can appear without a
                    /// date or the reverse.
                    /// </summary>
                    public class LEIDtlsJson
                    {
                        public string LEINumber { get; set; }

                        /// <summary>
                        /// LEINumber is dropped for null or "".
                        /// </summary>
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            else return true;
                        }

                        public string ValidUptoDate { get; set; }

                        /// <summary>
                        /// ValidUptoDate uses the same null-or-empty test as LEINumber.
                        /// </summary>
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// Starts as "N" on every new FilingStatusJson and has no condition, so it is
                    /// always written. A deserialized document without the key keeps "N".
                    /// </summary>
                    public string OptOutNewTaxRegime { get; set; } = "N";
                }
            }


            public partial class ScheduleSJson
            {
                /// <summary>
                /// Null drops the Salaries key, and an empty list is still written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }

                public partial class SalariesJson
                {
                    /// <summary>
                    /// NameOfEmployer and NatureOfEmployment are always written. TANofEmployer is
                    /// dropped when null or "".
                    /// </summary>
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// TANofEmployer is dropped for null or "".
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer))
                            return false;
                        else return true;
                    }

                    /// <summary>
                    /// AddressDetail and Salarys are each dropped only when null. Each one's own
                    /// contents follow the rules of its own type.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }
                }
                /// <summary>
                /// The totals in ScheduleSJson are long with no serialization conditions, so every
                /// one is written and unset totals appear as 0. Nothing here computes them, so
                /// callers must keep them consistent.
                /// </summary>
                public long TotalGrossSalary { get; set; }
                public long AllwncExtentExemptUs10 { get; set; }

                /// <summary>
                /// AllwncExemptUs10 and Section10_13A are the only reference properties in the
                /// schedule besides Salaries. Each is dropped only when null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section10_13AJSon Section10_13A { get; set; }

                /// <summary>
                /// A plain long written even at 0, like the other amounts in this schedule.
                /// </summary>
                public long Increliefus89A { get; set; }
                /// <summary>
                /// Not derived from TotalGrossSalary or the exemptions here. Whatever value the
                /// caller assigns is written as-is.
                /// </summary>
                public long NetSalary { get; set; }
                /// <summary>
                /// Like NetSalary, not derived here. The caller sets it and it is written even at
                /// 0.
                /// </summary>
                public long DeductionUS16 { get; set; }
                /// <summary>
                /// Standard Deduction
                /// </summary>
                public long DeductionUnderSection16ia { get; set; }
                /// <summary>
                /// EntertainmntalwncUs16ii and ProfessionalTaxUs16iii are always written, as 0 when
                /// unset.
                /// </summary>
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                /// <summary>
                /// Set by the caller like the other totals. Nothing here checks it against
                /// NetSalary or DeductionUS16.
                /// </summary>
                public long TotIncUnderHeadSalaries { get; set; }
            }
        }
    }
}
