/*
 * Defines the object tree that Newtonsoft.Json writes to, or reads from, the JSON of an ITR-2
 * return. The root holds ITR, which holds ITR2, and each ITR2 property is one section of the form,
 * modelled as its own class. The code has no logic of its own: a caller builds the tree, fills
 * values and serializes from the root. Optional data is kept out of the output in two ways.
 * JsonProperty with NullValueHandling.Ignore drops a property whose value is null, and a public
 * ShouldSerializeX method, which Json.NET finds by name and calls before writing X, drops a value
 * it judges empty. Some fields start with default values, and these are written unless the caller
 * replaces them.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    public partial class ITR2U_24MainJson
    {
        /// <summary>
        /// Root key of the output. It has no attribute, so a null value here is handled by whatever
        /// null setting the serializer is given, and by default it is written as null.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            public ITR2Json ITR2 { get; set; }

            /// <summary>
            /// Container for every section of the return. Sections that carry
            /// NullValueHandling.Ignore disappear from the JSON when left null. The sections
            /// without that attribute (CreationInfo, Form_ITR2, PartA_GEN1, PartA_139_8A,
            /// ScheduleCYLA, ScheduleBFLA, PartB_TTI, Verification) are written even when null
            /// under default settings.
            /// </summary>
            public class ITR2Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR2Json Form_ITR2 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// Leaving a schedule null keeps its key out of the output entirely. Assigning an
                /// empty object instead writes the key with that object's members.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGFor23Json ScheduleCGFor23 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson    Schedule112A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }
                /// <summary>
                /// These two schedules have no null-ignore attribute, so with default serializer
                /// settings an unset one appears as null rather than being omitted.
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
                /// identifier cannot. Without it the key would be written as PartB_TI, and reading
                /// JSON with the hyphenated key would leave this property null. No
                /// NullValueHandling is set on it.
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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }

                /// <summary>
                /// Renamed for the same hyphen reason as PartB_TI, and likewise written even when
                /// null under default settings.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                public VerificationJson Verification { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }

            }

            /// <summary>
            /// All plain strings with no ShouldSerialize methods, so each one is written whether
            /// set or not. Only IntermediaryCity starts with a value; the others are null until
            /// assigned.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The default applies to every new instance. When deserializing, Json.NET keeps
                /// this default if the incoming JSON has no IntermediaryCity key and overwrites it
                /// if the key is present.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            /// <summary>
            /// Every member has a constant default, so a freshly constructed instance already
            /// serializes a complete block. Callers normally only create it, and any change to a
            /// default changes every return produced.
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";
                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";
                public string AssessmentYear { get; set; } = "2023";
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }


            #region data structure of PART A GENERAL
            public class PartA_GEN1Json
            {
                /// <summary>
                /// Neither child has a null-ignore attribute, so both should be populated before
                /// serializing.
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
                    /// Json.NET calls this before writing AadhaarCardNo and skips the key when it
                    /// returns false. Null and "" are both skipped. A string of spaces is still
                    /// written, because IsNullOrEmpty does not treat whitespace as empty. These
                    /// methods only affect writing; reading JSON assigns whatever value is present.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        return true;
                    }
					public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Independent of AadhaarCardNo: both, either or neither may appear, depending
                    /// only on which strings are non-empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                            return false;
                        return true;
                    }


                    /// <summary>
                    /// FirstName and MiddleName are dropped when empty, but SurNameOrOrgName has no
                    /// such check and is always written.
                    /// </summary>
                    public class AssesseenameJSON
					{
						public string FirstName { get; set; }
                        public bool ShouldSerializeFirstName()
                        {
                            if (string.IsNullOrEmpty(FirstName))
                                return false;
							return true;
                        }
						public string MiddleName { get; set; }
                        public bool ShouldSerializeMiddleName()
                        {
                            if (string.IsNullOrEmpty(MiddleName))
                                return false;
                            return true;
                        }
						public string SurNameOrOrgName { get; set; }
                    }
					public class AddressJSON
					{
						public string ResidenceNo { get; set; }
                        /// <summary>
                        /// The decision rests entirely on Shared.IsValidText, which receives the
                        /// raw value, null included. Nothing here checks for null before that call.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            return false;
                        }
						public string ResidenceName { get; set; }
                        /// <summary>
                        /// Null or empty is rejected before Shared.IsValidText is called, so that
                        /// helper only ever sees non-empty text here. RoadOrStreet below uses the
                        /// same two-step test.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else if (Shared.IsValidText(ResidenceName))
                                return true;
                            return false;
                        }
						public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else if (Shared.IsValidText(RoadOrStreet))
                                return true;
                            return false;
                        }
						public string LocalityOrArea { get; set; }
                        /// <summary>
                        /// Same single-call form as ResidenceNo: the raw value, possibly null, goes
                        /// straight to Shared.IsValidText.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            return false;
                        }
						/// <summary>
						/// CityOrTownOrDistrict, StateCode and CountryCode have no ShouldSerialize
						/// method, so they are written even when null.
						/// </summary>
						public string CityOrTownOrDistrict { get; set; }
						public string StateCode { get; set; }
						public string CountryCode { get; set; }
						public int PinCode { get; set; }
                        /// <summary>
                        /// Zero, which is also the default for an int, stands for "not set". For
                        /// example, a PinCode left unassigned is 0 and is omitted, while any
                        /// non-zero value, negative included, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0)
                                return false;
                            return true;
                        }
						public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            return true;
                        }

						/// <summary>
						/// Omitted only when the whole object is null.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public PhoneJson Phone { get; set; }
						/// <summary>
						/// Has no ShouldSerialize methods, so once a Phone object exists an STDcode
						/// of 0 is written as 0 and a null PhoneNo follows the serializer's null
						/// setting.
						/// </summary>
						public class PhoneJson
						{
							public int STDcode { get; set; }
							public string PhoneNo { get; set; }
						}
						/// <summary>
						/// CountryCodeMobile and MobileNo are always written, 0 included, unlike
						/// the secondary number below.
						/// </summary>
						public int CountryCodeMobile { get; set; }

						public long MobileNo { get; set; }
						public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary code and number are tested separately. For instance, a
                        /// non-zero CountryCodeMobileNoSec with MobileNoSec still 0 writes the code
                        /// without the number.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec == 0)
                                return false;
                            return true;
                        }
						public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec == 0)
                                return false;
                            return true;
                        }
						/// <summary>
						/// The primary address has no check and is written even when null; only the
						/// secondary one below is dropped when empty.
						/// </summary>
						public string EmailAddress { get; set; }
						public string EmailAddressSec { get; set; }
                        public bool ShouldSerializeEmailAddressSec()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSec))
                                return false;
                            return true;
                        }


					}
				}
                /// <summary>
                /// Most optional members here pair a value with a ShouldSerialize test, but the
                /// tests differ in what counts as empty: IsNullOrEmpty for strings, != 0 for some
                /// numbers and &gt; 0 for others.
                /// </summary>
                public class FilingStatusJson
                {
					


					/// <summary>
					/// Always written. An unset value comes out as 0.
					/// </summary>
					public int ReturnFileSec { get; set; }
					public string SeventhProvisio139 { get; set; }
					public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
                            return false;
                        return true;
                    }

					/// <summary>
					/// Uses != 0, so negative amounts are still written. For example, -5 is
					/// serialized here, whereas the same -5 in TotalPrStayIndiaPrevYr is omitted.
					/// </summary>
					public long AmtSeventhProvisio139i { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        if (AmtSeventhProvisio139i != 0)
                            return true;
                        return false;
                    }
					public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
                            return false;
                        return true;
                    }
					public long AmtSeventhProvisio139ii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        if (AmtSeventhProvisio139ii != 0)
                            return true;
                        return false;
                    }
					public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg))
                            return false;
                        return true;
                    }
					public long AmtSeventhProvisio139iii { get; set; }
                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        if (AmtSeventhProvisio139iii != 0)
                            return true;
                        return false;
                    }

					public string clauseiv7provisio139i { get; set; }
                    /// <summary>
                    /// This test ignores clauseiv7provisio139i's own value and looks only at
                    /// SeventhProvisio139. The comparison is case-sensitive, so "N" hides the
                    /// field, but null, "n" or "Y" all cause it to be written, as null if it was
                    /// never set.
                    /// </summary>
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        if (SeventhProvisio139 == "N")
                            return false;
                        return true;
                    }
					
					/// <summary>
					/// A null list is omitted, but an empty list is written as []. To leave the key
					/// out, keep the list null rather than assigning an empty one.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
					/// <summary>
					/// Each entry writes both members unconditionally, so an amount of 0 appears as
					/// 0.
					/// </summary>
					public class clauseiv7provisio139iDtlsJson
					{
						public string clauseiv7provisio139iNature { get; set; }
						public long clauseiv7provisio139iAmount { get; set; }
					}


					public string NoticeNo { get; set; }
                    public bool ShouldSerializeNoticeNo()
                    {
                        if (string.IsNullOrEmpty(NoticeNo))
                            return false;
                        return true;
                    }
					public string NoticeDate { get; set; }
                    public bool ShouldSerializeNoticeDate()
                    {
                        if (string.IsNullOrEmpty(NoticeDate))
                            return false;
                        return true;
                    }
                    public string ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (string.IsNullOrEmpty(ReceiptNo))
                            return false;
                        return true;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Always written, even when null.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
	                public string ConditionsResStatus { get; set; }
                    public bool ShouldSerializeConditionsResStatus()
                    {
                        if (string.IsNullOrEmpty(ConditionsResStatus))
                            return false;
                        return true;
                    }
					/// <summary>
					/// Both the wrapper and its inner list ignore null, so the key appears only
					/// when the wrapper is set. If the wrapper is set but its list is null, the
					/// output is an empty object.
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
					/// Uses &gt; 0, unlike the != 0 tests above, so zero and negative day counts
					/// are both omitted.
					/// </summary>
					public long TotalPrStayIndiaPrevYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        if (TotalPrStayIndiaPrevYr > 0)
                            return true;
                        return false;
                    }
					/// <summary>
					/// Same &gt; 0 rule as TotalPrStayIndiaPrevYr, applied independently.
					/// </summary>
					public long TotalPrStayIndia4PrecYr { get; set; }
                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        if (TotalPrStayIndia4PrecYr > 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// BenefitUs115HFlg and AsseseeRepFlg are always written. No code links
                    /// AsseseeRepFlg to whether AssesseeRep below is set, so the caller has to keep
                    /// the two consistent.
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
                        /// Only the Aadhaar field of the representative is optional; name,
                        /// capacity, address and PAN are written even when null.
                        /// </summary>
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar))
                                return false;
                            return true;
                        }

					}

					/// <summary>
					/// Written unconditionally, whereas FiiFpiFlag and SebiRegnNo below are dropped
					/// when empty.
					/// </summary>
					public string PortugeseCC5A { get; set; }
					public string FiiFpiFlag { get; set; }
                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        if (string.IsNullOrEmpty(FiiFpiFlag))
                            return false;
                        return true;
                    }
					public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        return true;
                    }
					/// <summary>
					/// The flag and the CompDirectorPrvYr object are set independently, and nothing
					/// here derives one from the other.
					/// </summary>
					public string CompDirectorPrvYrFlg { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }
					public class CompDirectorPrvYrJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }

						/// <summary>
						/// PAN and DIN are dropped per entry when empty, while the company name,
						/// type and share type are always written.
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
                                return true;
                            }
							public string SharesTypes { get; set; }
							public string DIN { get; set; }
                            public bool ShouldSerializeDIN()
                            {
                                if (string.IsNullOrEmpty(DIN))
                                    return false;
                                return true;
                            }
						}


					}

					/// <summary>
					/// Like the director flag above, this flag is not tied by any code to whether
					/// HeldUnlistedEqShrPrYr is populated.
					/// </summary>
					public string HeldUnlistedEqShrPrYrFlg { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

					public class HeldUnlistedEqShrPrYrJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

						/// <summary>
						/// Opening, acquired, transferred and closing figures are all plain
						/// properties, and nothing here derives or checks the closing values from
						/// the others. Each value is written exactly as set.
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
                                return true;
                            }
							public long OpngBalNumberOfShares { get; set; }
							/// <summary>
							/// The double members are written by Json.NET with a fractional part,
							/// so a whole value such as 1500 appears as 1500.0. The long members,
							/// IssuePricePerShare among them, appear without one.
							/// </summary>
							public double OpngBalCostOfAcquisition { get; set; }
							public long ShrAcqDurYrNumberOfShares { get; set; }
							public string DateOfSubscrPurchase { get; set; }
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                    return false;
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
					/// <summary>
					/// Unlike the ShouldSerialize strings, this is dropped only when null. An empty
					/// string is still written as "".
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string ItrFilingDueDate { get; set; }
		
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public LEIDtlsJson LEIDtls { get; set; }
					/// <summary>
					/// Both members are dropped when empty, so a non-null LEIDtls with neither
					/// value set serializes as an empty object.
					/// </summary>
					public class LEIDtlsJson
					{
						public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            return true;
                        }
						public string ValidUptoDate { get; set; }
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            return true;
                        }
					}
					/// <summary>
					/// Defaults to "N" and has no ShouldSerialize method, so it is written on every
					/// return unless the caller assigns another value.
					/// </summary>
					public string OptOutNewTaxRegime { get; set; } = "N";
                        }
            }
            #endregion
            #region data structure of 139(8) or 92CD
            public partial class PartA_139_8AJson
            {
                /// <summary>
                /// PAN and Name have no checks and are always written; the Aadhaar number and
                /// enrolment id follow the same empty-string rule as in PersonalInfoJson.
                /// </summary>
                public string PAN { get; set; }
                public string Name { get; set; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    return true;
                }
                /// <summary>
                /// The plain flag is always written, while its 139_8A counterpart below is omitted
                /// when null or empty.
                /// </summary>
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    return true;
                }
                /// <summary>
                /// Applicable_139_8AJson is referenced here without being declared in this class,
                /// and it is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                /// <summary>
                /// LaidOutIn_139_8A and ITRFormUpdatingInc are written unconditionally. No code
                /// here ties ITRFormUpdatingInc to whether UpdatingInc is set.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// This list has no null-ignore attribute, so when UpdatingInc exists but the
                    /// list is null, the key follows the serializer's null setting.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }

                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                    /// <summary>
                    /// The notice date and DIN are each dropped when empty, independently of each
                    /// other and of the reasons list.
                    /// </summary>
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        return true;
                    }
                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        return true;
                    }
                }
                /// <summary>
                /// Always written, even when null.
                /// </summary>
                public string UpdatedReturnDuringPeriod { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                /// <summary>
                /// A separate default from Form_ITR2Json.AssessmentYear. The two properties are
                /// independent, and changing one leaves the other as it was.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
            }
            #endregion
        }
    }
}
