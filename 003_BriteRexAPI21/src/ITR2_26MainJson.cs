/*
 * Declares the object model that Newtonsoft.Json turns into, or reads back from, the nested ITR-2
 * return JSON, with the shape {"ITR":{"ITR2":{...}}}. The nested classes hold no logic beyond
 * data. They decide which keys reach the output in two ways. One is a per-property
 * NullValueHandling.Ignore attribute, which drops a key whose value is null. The other is
 * Newtonsoft's convention of a public bool ShouldSerializeX() method, which the serializer calls
 * before writing property X and skips X when it returns false. Strings are usually dropped when
 * null or empty, numbers when zero, and several address lines are decided by the helper
 * Shared.IsValidText.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using BriteRex.API21;
namespace BriteRex.API21
{
    public partial class ITR2_26MainJson
    {
        /// <summary>
        /// Root wrapper. Under default serializer settings a null ITR is written as "ITR": null
        /// rather than omitted, because it carries no Ignore attribute.
        /// </summary>
        public ITRJson ITR { get; set; }
        public partial class ITRJson
        {
            /// <summary>
            /// Holds the whole return. Callers fill this object before serializing.
            /// </summary>
            public ITR2Json ITR2 { get; set; }
            public class ITR2Json
            {
                /// <summary>
                /// CreationInfo, Form_ITR2 and PartA_GEN1 have no Ignore attribute, so under
                /// default settings they are written even when null. The schedules with the
                /// attribute vanish from the output when left unset.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                /// <summary>
                /// Each schedule marked this way can simply be left null when it does not apply,
                /// and its key is then left out of the JSON entirely.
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
                /// ScheduleCYLA and ScheduleBFLA lack the Ignore attribute, unlike the schedules
                /// around them. Under default settings a null here produces an explicit null key.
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
                /// The JSON key contains a hyphen, which a C# identifier cannot. The attribute maps
                /// the key onto this property for both writing and reading, and it sets no null
                /// handling, so null is written.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// Written under its own name, and a null is kept under default settings.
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
                /// Verification has no Ignore attribute, so an unset value is written as null under
                /// default settings.
                /// </summary>
                public VerificationJson Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
            /// <summary>
            /// Only IntermediaryCity starts with a value. The other strings stay null until a
            /// caller sets them, and with no Ignore or ShouldSerialize they are then written as
            /// null under default settings.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// The initializer runs when the object is constructed. During deserialization
                /// Newtonsoft overwrites it only if the incoming JSON contains the key, so a
                /// missing key keeps this default.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
                public string Digest { get; set; }
            }
            /// <summary>
            /// Every property has an initializer, so a freshly constructed instance already
            /// serializes the complete form header without any assignment by the caller.
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                public string AssessmentYear { get; set; } = "2025";
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            public partial class PartA_GEN1Json
            {
                public PersonalInfoJson PersonalInfo { get; set; }
                public FilingStatusJson FilingStatus { get; set; }
                /// <summary>
                /// Name, PAN, primary address, DOB and Status have no conditions and are written on
                /// every serialization of this object. SecondaryAdd, AlternateAddress and
                /// AadhaarCardNo can drop out.
                /// </summary>
                public class PersonalInfoJson
                {
                    public AssesseenameJSON AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public AddressJSON Address { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string SecondaryAdd { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AlternateAddressJSON AlternateAddress { get; set; }
                    public string DOB { get; set; }
                    public string Status { get; set; }
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Newtonsoft finds this method by name (ShouldSerialize + property name) and
                    /// omits the AadhaarCardNo key when it returns false. Both null and "" are
                    /// dropped, while a value such as " " is kept, because IsNullOrEmpty does not
                    /// trim.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// FirstName and MiddleName disappear when null or empty. SurNameOrOrgName has
                    /// no guard and is written even when null.
                    /// </summary>
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }
                        public bool ShouldSerializeFirstName()
                        {
                            if (string.IsNullOrEmpty(FirstName))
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
                        public string SurNameOrOrgName { get; set; }
                    }
                    /// <summary>
                    /// Applies a mix of rules. Some lines defer entirely to Shared.IsValidText,
                    /// some check for empty first and then ask the helper, and the city, state,
                    /// country and email fields are written unconditionally.
                    /// </summary>
                    public class AddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// The outcome depends only on Shared.IsValidText. What happens for a null
                        /// or empty ResidenceNo is therefore decided by that helper, not by an
                        /// explicit check here as in the following properties.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else
                                return false;
                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // Empty or null short-circuits to false before the helper is called.
                            // Otherwise the key is written only if Shared.IsValidText accepts the
                            // text.
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else if (Shared.IsValidText(ResidenceName))
                                return true;
                            else
                                return false;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else if (Shared.IsValidText(RoadOrStreet))
                                return true;
                            else
                                return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Like ResidenceNo, this relies solely on Shared.IsValidText,
                            // including for null input.
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode carry no guard, so they
                        /// are written even when null under default settings.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// An int cannot be null, so 0 is treated as "not given". PinCode = 0 drops
                        /// the key, while any other value, including a negative one, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0)
                                return false;
                            else
                                return true;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Phone is dropped when null. When set, both of its fields are written
                        /// because PhoneJson has no guards.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        /// <summary>
                        /// The primary mobile code and number have no guard, so they are written
                        /// even when 0, unlike the secondary pair below.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// CountryCodeMobileNoSec and MobileNoSec are checked independently. A
                        /// secondary number with a 0 country code is written without its code key.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The primary email has no guard. EmailAddressSec is dropped when null or
                        /// empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSec { get; set; }
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSec))
                                return false;
                            else
                                return true;
                        }
                        public class PhoneJson
                        {
                            /// <summary>
                            /// STDcode is an int, so it is written as 0 when unset rather than
                            /// omitted.
                            /// </summary>
                            public int STDcode { get; set; }
                            public string PhoneNo { get; set; }
                        }
                    }
                    /// <summary>
                    /// Unlike AddressJSON, every address line here checks for empty before
                    /// consulting Shared.IsValidText. CountryCode is optional, and PinCode is a
                    /// long.
                    /// </summary>
                    public class AlternateAddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        public bool ShouldSerializeResidenceNo()
                        {
                            // Null or "" returns false without calling the helper. Otherwise
                            // Shared.IsValidText decides whether the key is written.
                            if (string.IsNullOrEmpty(ResidenceNo))
                                return false;
                            else if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else
                                return false;
                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else if (Shared.IsValidText(ResidenceName))
                                return true;
                            else
                                return false;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else if (Shared.IsValidText(RoadOrStreet))
                                return true;
                            else
                                return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (string.IsNullOrEmpty(LocalityOrArea))
                                return false;
                            else if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Here CountryCode is omitted when null or empty, whereas the primary
                        /// address always writes it.
                        /// </summary>
                        public bool ShouldSerializeCountryCode()
                        {
                            if (string.IsNullOrEmpty(CountryCode))
                                return false;
                            else
                                return true;
                        }
                        public long PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            // A long PinCode of 0 means "not given" and is omitted. Any non-zero
                            // value is written.
                            if (PinCode == 0)
                                return false;
                            else
                                return true;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is dropped when null or empty. StateCode and
                        /// CityOrTownOrDistrict above have no guard.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                public partial class FilingStatusJson
                {
                    /// <summary>
                    /// ReturnFileSec is an int with no guard, so an unset value is written as 0.
                    /// </summary>
                    public int ReturnFileSec { get; set; }
                    /// <summary>
                    /// SeventhProvisio139 is always written, and its value also controls whether
                    /// clauseiv7provisio139i is written further down.
                    /// </summary>
                    public string SeventhProvisio139 { get; set; }
                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
                            return false;
                        else
                            return true;
                    }
                    public long AmtSeventhProvisio139i { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        // Uses != 0 rather than > 0, so a negative amount is still written. For
                        // example, -5 is written and 0 is dropped. The two other
                        // AmtSeventhProvisio139 amounts follow the same rule.
                        if (AmtSeventhProvisio139i != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        // The companion flag is dropped when null or empty. Nothing here ties it
                        // to whether AmtSeventhProvisio139ii is written.
                        if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
                            return false;
                        else
                            return true;
                    }
                    public long AmtSeventhProvisio139ii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (AmtSeventhProvisio139ii != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg))
                            return false;
                        else
                            return true;
                    }
                    public long AmtSeventhProvisio139iii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        if (AmtSeventhProvisio139iii != 0)
                            return true;
                        else
                            return false;
                    }
                    public string clauseiv7provisio139i { get; set; }
                    /// <summary>
                    /// Depends on a different property, not on its own value. The comparison is
                    /// exact and case-sensitive, so only SeventhProvisio139 == "N" suppresses the
                    /// key. For null, "", "n" or "Y" it is written, and a null
                    /// clauseiv7provisio139i is then emitted as null under default settings.
                    /// </summary>
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// A null list is omitted. An empty list is not null, so it is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                    public class clauseiv7provisio139iDtlsJson
                    {
                        public string clauseiv7provisio139iNature { get; set; }
                        /// <summary>
                        /// Amounts inside each entry have no guard, so 0 is written.
                        /// </summary>
                        public long clauseiv7provisio139iAmount { get; set; }
                    }
                    public string NoticeNo { get; set; }
                    /// <summary>
                    /// NoticeNo, NoticeDate, ReceiptNo and OrigRetFiledDate are each dropped
                    /// independently when null or empty. The code does not enforce that they appear
                    /// together.
                    /// </summary>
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
                    /// ResidentialStatus has no guard. ConditionsResStatus below is dropped when
                    /// null or empty.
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
                    /// Dropped when null. A non-null wrapper whose list is null serializes as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }
                    public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        // Uses > 0, so both zero and negative values are dropped. For example, -3
                        // is omitted here, whereas the AmtSeventhProvisio139 amounts above would
                        // write it.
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
                    /// Wraps the list in its own object so the JSON has a nested
                    /// JurisdictionResPrevYrDtls array. Both levels carry Ignore, so either can be
                    /// left null.
                    /// </summary>
                    public class JurisdictionResPrevYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<JurisdictionResPrevYrDtlsJson> JurisdictionResPrevYrDtls { get; set; }
                        public class JurisdictionResPrevYrDtlsJson
                        {
                            public string JurisdictionResidence { get; set; }
                            /// <summary>
                            /// JurisdictionResidence and TIN have no guards, so null entries are
                            /// written as null.
                            /// </summary>
                            public string TIN { get; set; }
                        }

                    }

                    /// <summary>
                    /// Defaults to "N" and has no guard, so this key is present even when the
                    /// caller never sets it. Deserialization keeps "N" if the key is absent.
                    /// </summary>
                    public string OptOutNewTaxRegime { get; set; } = "N";
                    /// <summary>
                    /// BenefitUs115HFlg and AsseseeRepFlg are written even when null under default
                    /// settings.
                    /// </summary>
                    public string BenefitUs115HFlg { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// Written only when non-null. The code does not link this object to the
                    /// AsseseeRepFlg value, so callers must keep the two consistent.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    public class AssesseeRepJson
                    {
                        /// <summary>
                        /// RepName has no guard. The email and both mobile fields below are
                        /// optional.
                        /// </summary>
                        public string RepName { get; set; }
                        public string RepEmailID { get; set; }
                        public bool ShouldSerializeRepEmailID()
                        {
                            if (string.IsNullOrEmpty(RepEmailID))
                                return false;
                            else
                                return true;
                        }
                        public long CountryCodeRepMobileNo { get; set; }
                        public bool ShouldSerializeCountryCodeRepMobileNo()
                        {
                            // A country code of 0 is treated as absent and dropped. RepMobileNo is
                            // checked separately, so either can appear without the other.
                            if (CountryCodeRepMobileNo == 0)
                                return false;
                            else
                                return true;
                        }
                        public long RepMobileNo { get; set; }
                        public bool ShouldSerializeRepMobileNo()
                        {
                            if (RepMobileNo == 0)
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// PortugeseCC5A has no guard and is written even when null under default
                    /// settings.
                    /// </summary>
                    public string PortugeseCC5A { get; set; }
                    public string FiiFpiFlag { get; set; }
                    /// <summary>
                    /// FiiFpiFlag and SebiRegnNo are each omitted when null or empty, independently
                    /// of each other.
                    /// </summary>
                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        if (string.IsNullOrEmpty(FiiFpiFlag))
                            return false;
                        else
                            return true;
                    }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The flag is written unconditionally. The detail object beside it is dropped
                    /// only when null, and its presence is not tied to the flag's value in code.
                    /// </summary>
                    public string CompDirectorPrvYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }
                    public class CompDirectorPrvYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }
                        /// <summary>
                        /// In each company entry only PAN and DIN can be omitted, when null or
                        /// empty. Name, type and share type are written as given.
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
                    /// HeldUnlistedEqShrPrYrFlg is written unconditionally. The detail wrapper
                    /// below follows the same null-only omission as CompDirectorPrvYr.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                    public partial class HeldUnlistedEqShrPrYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                        public partial class HeldUnlistedEqShrPrYrDtlsJson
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
                            /// The share counts and costs have no guards, so zeros are written.
                            /// Newtonsoft writes double fields with a decimal point (0.0) and long
                            /// fields as whole numbers (0).
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public double OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            public string DateOfSubscrPurchase { get; set; }
                            /// <summary>
                            /// The purchase date is dropped when null or empty. Every numeric field
                            /// around it is written regardless of value.
                            /// </summary>
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public double FaceValuePerShare { get; set; }
                            /// <summary>
                            /// IssuePricePerShare is a long, unlike the double price fields around
                            /// it, so it can hold only whole amounts.
                            /// </summary>
                            public long IssuePricePerShare { get; set; }
                            public double PurchasePricePerShare { get; set; }
                            public long ShrTrnfNumberOfShares { get; set; }
                            public double ShrTrnfSaleConsideration { get; set; }
                            public long ClsngBalNumberOfShares { get; set; }
                            /// <summary>
                            /// Closing balances are stored as given. No code here derives them from
                            /// the opening, acquired and transferred figures.
                            /// </summary>
                            public double ClsngBalCostOfAcquisition { get; set; }
                        }
                    }
                    /// <summary>
                    /// Dropped when null, but an empty string is not null and is written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ItrFilingDueDate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJson LEIDtls { get; set; }
                    /// <summary>
                    /// LEINumber and ValidUptoDate are each omitted when null or empty. A non-null
                    /// LEIDtls with neither set serializes as {}.
                    /// </summary>
                    public class LEIDtlsJson
                    {
                        public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            else
                                return true;
                        }
                        public string ValidUptoDate { get; set; }
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }
        }
    }
}
