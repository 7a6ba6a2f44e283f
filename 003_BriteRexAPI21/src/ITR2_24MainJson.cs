/*
 * Defines the object graph that Newtonsoft.Json turns into a nested return document, rooted at
 * ITR2_24MainJson, whose ITR holds an ITRJson, whose ITR2 holds the container of all sections.
 * Callers fill the graph and serialize the root, and nothing here computes or cross-checks values.
 * Which keys appear is decided three ways: NullValueHandling.Ignore drops a null reference, a
 * ShouldSerializeX method drops a property it rejects, and anything else is written as is. Several
 * string properties carry initial values, so a freshly constructed object already serializes them.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        /// <summary>
        /// Outermost key of the output; serializing the root gives an ITR key that wraps ITR2 one
        /// level further down.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            /// <summary>
            /// Second level of nesting, giving the shape {"ITR":{"ITR2":{...}}}. It has no null
            /// attribute, so a null here is written rather than dropped, unless the serializer
            /// settings ignore nulls globally.
            /// </summary>
            public ITR2Json ITR2 { get; set; }

            /// <summary>
            /// Each section of the return is one property. Most carry NullValueHandling.Ignore and
            /// disappear when null. CreationInfo, Form_ITR2, PartA_GEN1, ScheduleCYLA,
            /// ScheduleBFLA, PartB_TI, PartB_TTI and Verification lack it and are written even when
            /// null under default settings.
            /// </summary>
            public class ITR2Json
            {
                public CreationinfoJson CreationInfo { get; set; }

                public Form_ITR2Json Form_ITR2 { get; set; }

                public PartA_GEN1Json PartA_GEN1 { get; set; }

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
                /// A C# identifier cannot contain a hyphen, so this attribute sets the JSON key to
                /// PartB-TI while the property keeps an underscore. All other properties use their
                /// own names as keys.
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

                public VerificationJson Verification { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }

            /// <summary>
            /// Every field here is a plain string with no ShouldSerialize gate, so an unset field
            /// appears with a null value under default settings. Only IntermediaryCity starts with
            /// a value.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }

                public string SWCreatedBy { get; set; }

                public string JSONCreatedBy { get; set; }

                public string JSONCreationDate { get; set; }

                public string Digest { get; set; }

                /// <summary>
                /// The initializer runs at construction, before any assignment, so a caller that
                /// later sets null or another city replaces "Delhi".
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// All five strings start with values, so a new instance serializes as FormName ITR-2,
            /// AssessmentYear 2023 and both versions Ver1.0 without the caller setting anything.
            /// </summary>
            public class Form_ITR2Json
            {
                public string FormName { get; set; } = "ITR-2";

                public string Description { get; set; } = "For Individuals and HUFs not having income from profits and gains of business or profession";

                /// <summary>
                /// A literal, not derived from any date, so serving another year means assigning
                /// the property or editing this initializer.
                /// </summary>
                public string AssessmentYear { get; set; } = "2023";

                public string FormVer { get; set; } = "Ver1.0";

                public string SchemaVer { get; set; } = "Ver1.0";
            }

            public class PartA_GEN1Json
            {
                public PersonalInfoJson PersonalInfo { get; set; }

                public FilingStatusJson FilingStatus { get; set; }

                /// <summary>
                /// Name, PAN, address, DOB and status are always written, while the two Aadhaar
                /// fields go through emptiness gates.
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
                    /// Newtonsoft.Json finds this method by the pattern ShouldSerialize plus the
                    /// exact property name and calls it before writing AadhaarCardNo. A false
                    /// result omits the key entirely rather than writing null or "". Renaming the
                    /// property without renaming the method silently turns the gate off.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        return !string.IsNullOrEmpty(AadhaarCardNo);
                    }

                    public string AadhaarEnrolmentId { get; set; }

                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        return !string.IsNullOrEmpty(AadhaarEnrolmentId);
                    }

                    /// <summary>
                    /// FirstName and MiddleName are omitted when null or empty, while
                    /// SurNameOrOrgName has no gate and is always written.
                    /// </summary>
                    public class AssesseenameJSON
                    {
                        public string FirstName { get; set; }

                        public bool ShouldSerializeFirstName()
                        {
                            return !string.IsNullOrEmpty(FirstName);
                        }

                        public string MiddleName { get; set; }

                        public bool ShouldSerializeMiddleName()
                        {
                            return !string.IsNullOrEmpty(MiddleName);
                        }

                        public string SurNameOrOrgName { get; set; }
                    }

                    /// <summary>
                    /// Gating is mixed: some strings pass through Shared.IsValidText, some only
                    /// through empty checks, numbers through zero checks. CityOrTownOrDistrict,
                    /// StateCode, CountryCode, CountryCodeMobile, MobileNo and EmailAddress have no
                    /// gate at all.
                    /// </summary>
                    public class AddressJSON
                    {
                        public string ResidenceNo { get; set; }

                        /// <summary>
                        /// The raw value, null included, goes straight to Shared.IsValidText with
                        /// no empty check first, so how null or "" is treated rests on that helper.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            return Shared.IsValidText(ResidenceNo);
                        }

                        public string ResidenceName { get; set; }

                        public bool ShouldSerializeResidenceName()
                        {
                            // Short-circuit order matters: a null or empty value returns false
                            // before the helper is called, so Shared.IsValidText only ever sees
                            // non-empty text here.
                            return !string.IsNullOrEmpty(ResidenceName) && Shared.IsValidText(ResidenceName);
                        }

                        public string RoadOrStreet { get; set; }

                        public bool ShouldSerializeRoadOrStreet()
                        {
                            return !string.IsNullOrEmpty(RoadOrStreet) && Shared.IsValidText(RoadOrStreet);
                        }

                        public string LocalityOrArea { get; set; }

                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Same shape as ResidenceNo: no empty check before the helper.
                            return Shared.IsValidText(LocalityOrArea);
                        }

                        public string CityOrTownOrDistrict { get; set; }

                        public string StateCode { get; set; }

                        public string CountryCode { get; set; }

                        /// <summary>
                        /// An int, so an unset pin code is 0 rather than null, and the gate below
                        /// treats 0 as absent. A new AddressJSON writes no PinCode key, while an
                        /// assigned 123456 is written as a number.
                        /// </summary>
                        public int PinCode { get; set; }

                        public bool ShouldSerializePinCode()
                        {
                            return PinCode != 0;
                        }

                        /// <summary>
                        /// Written only when non-empty. Nothing here ties it to PinCode, so both,
                        /// either or neither may appear.
                        /// </summary>
                        public string ZipCode { get; set; }

                        public bool ShouldSerializeZipCode()
                        {
                            return !string.IsNullOrEmpty(ZipCode);
                        }

                        /// <summary>
                        /// Dropped when null. When present, STDcode and PhoneNo are both written
                        /// with no gate, STDcode as 0 if unset.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }

                        /// <summary>
                        /// No gate, so this and MobileNo are written even as 0. Only the secondary
                        /// pair below is omitted at zero.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }

                        public long MobileNo { get; set; }

                        public int CountryCodeMobileNoSec { get; set; }

                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            return CountryCodeMobileNoSec != 0;
                        }

                        public long MobileNoSec { get; set; }

                        public bool ShouldSerializeMobileNoSec()
                        {
                            return MobileNoSec != 0L;
                        }

                        public string EmailAddress { get; set; }

                        /// <summary>
                        /// The primary EmailAddress above is always written. Only this secondary
                        /// address drops out when null or empty.
                        /// </summary>
                        public string EmailAddressSec { get; set; }

                        public bool ShouldSerializeEmailAddressSec()
                        {
                            return !string.IsNullOrEmpty(EmailAddressSec);
                        }

                        public class PhoneJson
                        {
                            public int STDcode { get; set; }

                            public string PhoneNo { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Flags, amounts and notice fields are each gated on their own, and one gate reads
                /// a different property from the one it controls, so renaming properties here can
                /// change output in ways that are easy to miss.
                /// </summary>
                public class FilingStatusJson
                {
                    /// <summary>
                    /// An int with no gate, so it is always written, as 0 if never set.
                    /// </summary>
                    public int ReturnFileSec { get; set; }

                    public string SeventhProvisio139 { get; set; }

                    public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }

                    public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                    {
                        return !string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg);
                    }

                    public long AmtSeventhProvisio139i { get; set; }

                    /// <summary>
                    /// The amount gates compare with != 0L, so zero is dropped but a negative
                    /// amount is written; the stay-period gates below use &gt; 0L instead.
                    /// </summary>
                    public bool ShouldSerializeAmtSeventhProvisio139i()
                    {
                        return AmtSeventhProvisio139i != 0L;
                    }

                    public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }

                    public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                    {
                        return !string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg);
                    }

                    public long AmtSeventhProvisio139ii { get; set; }

                    public bool ShouldSerializeAmtSeventhProvisio139ii()
                    {
                        return AmtSeventhProvisio139ii != 0L;
                    }

                    public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }

                    public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                    {
                        return !string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg);
                    }

                    public long AmtSeventhProvisio139iii { get; set; }

                    public bool ShouldSerializeAmtSeventhProvisio139iii()
                    {
                        return AmtSeventhProvisio139iii != 0L;
                    }

                    public string clauseiv7provisio139i { get; set; }

                    /// <summary>
                    /// This gate tests SeventhProvisio139, not the clause itself. The clause is
                    /// written whenever SeventhProvisio139 is anything but "N", null included. With
                    /// "Y" and the clause unset, the key is written as null under default settings.
                    /// With "N", it is omitted even if the clause holds text. The string comparison
                    /// is ordinal and case-sensitive, so "n" does not suppress it.
                    /// </summary>
                    public bool ShouldSerializeclauseiv7provisio139i()
                    {
                        return SeventhProvisio139 != "N";
                    }

                    /// <summary>
                    /// A null list is dropped, but an empty list still serializes as [], so leaving
                    /// it null, not empty, is what keeps the key out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }

                    public string NoticeNo { get; set; }

                    public bool ShouldSerializeNoticeNo()
                    {
                        return !string.IsNullOrEmpty(NoticeNo);
                    }

                    public string NoticeDate { get; set; }

                    public bool ShouldSerializeNoticeDate()
                    {
                        return !string.IsNullOrEmpty(NoticeDate);
                    }

                    public string ReceiptNo { get; set; }

                    public bool ShouldSerializeReceiptNo()
                    {
                        return !string.IsNullOrEmpty(ReceiptNo);
                    }

                    public string OrigRetFiledDate { get; set; }

                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        return !string.IsNullOrEmpty(OrigRetFiledDate);
                    }

                    public string ResidentialStatus { get; set; }

                    public string ConditionsResStatus { get; set; }

                    public bool ShouldSerializeConditionsResStatus()
                    {
                        return !string.IsNullOrEmpty(ConditionsResStatus);
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public JurisdictionResPrevYrJson JurisdictionResPrevYr { get; set; }

                    public long TotalPrStayIndiaPrevYr { get; set; }

                    /// <summary>
                    /// Uses &gt; 0L, so both zero and negative counts are omitted: 120 is written,
                    /// -3 is not.
                    /// </summary>
                    public bool ShouldSerializeTotalPrStayIndiaPrevYr()
                    {
                        return TotalPrStayIndiaPrevYr > 0L;
                    }

                    public long TotalPrStayIndia4PrecYr { get; set; }

                    public bool ShouldSerializeTotalPrStayIndia4PrecYr()
                    {
                        return TotalPrStayIndia4PrecYr > 0L;
                    }

                    public string BenefitUs115HFlg { get; set; }

                    /// <summary>
                    /// Nothing here checks this flag against AssesseeRep, nor CompDirectorPrvYrFlg
                    /// or HeldUnlistedEqShrPrYrFlg against their detail objects. Keeping each pair
                    /// consistent is left to the code that fills them.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    public string PortugeseCC5A { get; set; }

                    public string FiiFpiFlag { get; set; }

                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        return !string.IsNullOrEmpty(FiiFpiFlag);
                    }

                    public string SebiRegnNo { get; set; }

                    public bool ShouldSerializeSebiRegnNo()
                    {
                        return !string.IsNullOrEmpty(SebiRegnNo);
                    }

                    public string CompDirectorPrvYrFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CompDirectorPrvYrJson CompDirectorPrvYr { get; set; }

                    public string HeldUnlistedEqShrPrYrFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    /// <summary>
                    /// Null handling on a string drops only null. An empty string is still written,
                    /// unlike the fields gated with string.IsNullOrEmpty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ItrFilingDueDate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJson LEIDtls { get; set; }

                    /// <summary>
                    /// Starts as "N" with no gate, so the key is present unless set to null, which
                    /// is then written as null under default settings.
                    /// </summary>
                    public string OptOutNewTaxRegime { get; set; } = "N";

                    /// <summary>
                    /// One entry of the clause details list, pairing a nature string with a
                    /// whole-number amount. Neither field is gated.
                    /// </summary>
                    public class clauseiv7provisio139iDtlsJson
                    {
                        public string clauseiv7provisio139iNature { get; set; }

                        public long clauseiv7provisio139iAmount { get; set; }
                    }

                    /// <summary>
                    /// The null attribute on LEIDtls tests only the reference. A non-null object
                    /// whose two strings are both empty serializes as {} rather than vanishing.
                    /// </summary>
                    public class LEIDtlsJson
                    {
                        public string LEINumber { get; set; }

                        public bool ShouldSerializeLEINumber()
                        {
                            return !string.IsNullOrEmpty(LEINumber);
                        }

                        public string ValidUptoDate { get; set; }

                        public bool ShouldSerializeValidUptoDate()
                        {
                            return !string.IsNullOrEmpty(ValidUptoDate);
                        }
                    }

                    /// <summary>
                    /// A non-null wrapper whose list is null writes {}, because the list's null
                    /// attribute drops only the inner key.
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
                    /// Written whenever the object is set. Only RepAadhaar is omitted when null or
                    /// empty, and the other four strings appear even when null.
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
                            return !string.IsNullOrEmpty(RepAadhaar);
                        }
                    }

                    /// <summary>
                    /// A non-null wrapper with a null list serializes as {}, the same as the
                    /// jurisdiction wrapper.
                    /// </summary>
                    public class CompDirectorPrvYrJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CompDirectorPrvYrDtlsJson> CompDirectorPrvYrDtls { get; set; }

                        public class CompDirectorPrvYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }

                            public string CompanyType { get; set; }

                            public string PAN { get; set; }

                            /// <summary>
                            /// PAN and DIN are the only optional keys in an entry. Company name,
                            /// type and share type are always written.
                            /// </summary>
                            public bool ShouldSerializePAN()
                            {
                                return !string.IsNullOrEmpty(PAN);
                            }

                            public string SharesTypes { get; set; }

                            public string DIN { get; set; }

                            public bool ShouldSerializeDIN()
                            {
                                return !string.IsNullOrEmpty(DIN);
                            }
                        }
                    }

                    /// <summary>
                    /// Counts are long and money amounts mostly double, all ungated, so every
                    /// figure is written, 0 included. Nothing here relates the counts to each
                    /// other, so they go out exactly as supplied.
                    /// </summary>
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
                                return !string.IsNullOrEmpty(PAN);
                            }

                            public long OpngBalNumberOfShares { get; set; }

                            public double OpngBalCostOfAcquisition { get; set; }

                            public long ShrAcqDurYrNumberOfShares { get; set; }

                            public string DateOfSubscrPurchase { get; set; }

                            /// <summary>
                            /// Alongside PAN, this is the only optional key in a row; it drops out
                            /// when null or empty.
                            /// </summary>
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                return !string.IsNullOrEmpty(DateOfSubscrPurchase);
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

            public partial class ScheduleSJson
            {
                /// <summary>
                /// Null drops the employer list entirely, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }

                /// <summary>
                /// Each total in this class is a long with no gate or null handling, so every one
                /// appears, as 0 if unset. None is derived from Salaries here, so it is written as
                /// assigned.
                /// </summary>
                public long TotalGrossSalary { get; set; }

                public long AllwncExtentExemptUs10 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }

                public long Increliefus89A { get; set; }

                public long NetSalary { get; set; }

                public long DeductionUS16 { get; set; }

                public long DeductionUnderSection16ia { get; set; }

                public long EntertainmntalwncUs16ii { get; set; }

                public long ProfessionalTaxUs16iii { get; set; }

                public long TotIncUnderHeadSalaries { get; set; }

                public partial class SalariesJson
                {
                    public string NameOfEmployer { get; set; }

                    public string NatureOfEmployment { get; set; }

                    public string TANofEmployer { get; set; }

                    /// <summary>
                    /// TAN is omitted when null or empty, while NameOfEmployer and
                    /// NatureOfEmployment are always written.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        return !string.IsNullOrEmpty(TANofEmployer);
                    }

                    /// <summary>
                    /// Both AddressDetail and Salarys drop out when null, so an employer entry can
                    /// consist of the name fields alone.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    public partial class SalarysJson
                    {
                        /// <summary>
                        /// Amounts are longs written even at 0, and each nested breakdown is
                        /// dropped when null. Nothing here sums the parts into GrossSalary, so it
                        /// goes out as supplied.
                        /// </summary>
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
                        /// Always written, as 0 when unset, since a long has no null to ignore.
                        /// </summary>
                        public long IncomeNotified89A { get; set; }
                    }
                }
            }
        }
    }
}
