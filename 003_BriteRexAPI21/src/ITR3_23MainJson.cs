/*
 * Models the JSON layout of an income tax return as nested classes that Newtonsoft.Json writes out
 * and reads back. ITR3_23MainJson holds ITR, ITR holds ITR3, and each ITR3 property carries one
 * section of the return. What gets written is decided on the members themselves:
 * NullValueHandling.Ignore drops null section objects, and public ShouldSerialize methods, which
 * Json.NET finds by naming convention during serialization, drop empty strings and zero numbers.
 * The classes share no state and need no call order, so callers fill the properties and pass the
 * root to the serializer. A few write rules depend on another property or on Shared.IsValidText
 * rather than on the field's own value.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_23MainJson
    {
        /// <summary>
        /// The serialized text nests everything under a single ITR key, with ITR3 under that. This
        /// property has no ignore rule, so a null ITR is written according to the serializer's null
        /// handling.
        /// </summary>
        public ITRJSon ITR { get; set; }
        public partial class ITRJSon
        {
            public ITR3JSon ITR3 { get; set; }
            /// <summary>
            /// Each property becomes one section key inside ITR3. Properties marked
            /// NullValueHandling.Ignore disappear from the output when null, so optional schedules
            /// can be left unset. The unmarked ones (CreationInfo, Form_ITR3, PartA_GEN1,
            /// PartA_GEN2, PARTA_BS, PARTA_PL, ITR3ScheduleBP, ScheduleCYLA, ScheduleBFLA,
            /// ScheduleVIA, PartB_TI, PartB_TTI, Verification) are written even when null, unless
            /// the serializer settings drop nulls globally.
            /// </summary>
            public class ITR3JSon
            {
                public CreationinfoJSon CreationInfo { get; set; }
                public Form_ITR3JSon Form_ITR3 { get; set; }
                public Parta_GEN1JSon PartA_GEN1 { get; set; }
                public Parta_GEN2JSon PartA_GEN2 { get; set; }
                public PARTA_BSJSon PARTA_BS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingaccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingaccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                public Itr3scheduleBPJSon ITR3ScheduleBP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDCGJson ScheduleDCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGFor23JSon ScheduleCGFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCFLJSon ScheduleCFL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR3ScheduleUDJSon ITR3ScheduleUD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJSon ScheduleICDS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJSon ScheduleAMT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJSon ScheduleAMTC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSPIJSon ScheduleSPI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA { get; set; }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which is not legal in a C# identifier, so the
                /// attribute maps the key onto PartB_TI in both directions. It sets only the name
                /// and no NullValueHandling, so a null value is still written under the key
                /// "PartB-TI".
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// Unlike PartB_TI, this property has no attribute, so its JSON key is the property
                /// name exactly, PartB_TTI with an underscore.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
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
                public VerificationJSon Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }

            /// <summary>
            /// Holds plain strings with no write rules, so every key is written, including nulls
            /// under default settings.
            /// </summary>
            public class CreationinfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// Every new instance starts with this city. When reading, Json.NET replaces it
                /// only if the input contains an IntermediaryCity key, so a document without that
                /// key keeps the default.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            /// <summary>
            /// Holds identification strings for the form with no conditions, so all five keys are
            /// always written as given.
            /// </summary>
            public class Form_ITR3JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            /// <summary>
            /// Groups personal details and filing status. Neither property has an ignore rule, so a
            /// null one is written according to the serializer's null handling.
            /// </summary>
            public class Parta_GEN1JSon
            {
                public PersonalinfoJSon PersonalInfo { get; set; }
                public FilingstatusJSon FilingStatus { get; set; }
            }
            public class PersonalinfoJSon
            {
                public AssesseenameJSon AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJSon Address { get; set; }
                public string DOB { get; set; }
                public string Status { get; set; }
                public string AadhaarCardNo
                {
                    get;
                    set;
                }
                /// <summary>
                /// Json.NET looks up this method by its name (ShouldSerialize plus the property
                /// name) and writes AadhaarCardNo only when it returns true. Null and "" drop the
                /// key, but a whitespace-only value such as " " is still written. Every string
                /// member below that has a matching method follows this same emptiness rule unless
                /// its comment says otherwise.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId
                {
                    get;
                    set;
                }
                /// <summary>
                /// Uses the same check as AadhaarCardNo, and the two are independent: both keys can
                /// appear together, or both can be omitted.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Kept as a string with no parsing, so only emptiness is checked and a malformed
                /// date is written unchanged.
                /// </summary>
                public string DateofBusCommencement
                {
                    get;
                    set;
                }

                public bool ShouldSerializeDateofBusCommencement()
                {
                    if (string.IsNullOrEmpty(DateofBusCommencement))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// FirstName and MiddleName are omitted when empty. SurNameOrOrgName has no rule and is
            /// always written, even when null.
            /// </summary>
            public class AssesseenameJSon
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
            public class AddressJSon
            {
                public string ResidenceNo { get; set; }
                public bool ShouldSerializeResidenceNo()
                {
                    // The write decision rests only on Shared.IsValidText, with no separate empty
                    // check. So whether a null or "" ResidenceNo is written depends entirely on
                    // that call's result.
                    if (Shared.IsValidText(ResidenceNo))
                        return true;
                    return false;
                }
                public string ResidenceName { get; set; }
                public bool ShouldSerializeResidenceName()
                {
                    // Null or "" returns false before Shared.IsValidText is called, so that helper
                    // only ever sees non-empty text here. The key is written only when the helper
                    // returns true. RoadOrStreet and LocalityOrArea below follow this same
                    // two-step rule.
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
                public bool ShouldSerializeLocalityOrArea()
                {
                    if (string.IsNullOrEmpty(LocalityOrArea))
                        return false;
                    else if (Shared.IsValidText(LocalityOrArea))
                        return true;
                    return false;
                }
                /// <summary>
                /// CityOrTownOrDistrict, StateCode and CountryCode have no rule, so they are
                /// written even when null.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    // A long cannot be null, so its default 0 serves as "unset": 0 omits the key,
                    // and any nonzero value, such as 123456 or even -1, is written. This check and
                    // the ZipCode check are independent, so both keys appear if both are set.
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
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
                /// A null Phone object is skipped entirely. When Phone is present, its STDcode and
                /// PhoneNo are both written with no conditions.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PhoneJSon Phone { get; set; }
                /// <summary>
                /// These two numbers have no rule, so an unset value is written as 0, unlike the
                /// secondary mobile fields below.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                public bool ShouldSerializeCountryCodeMobileNoSec()
                {
                    // The secondary country code and number are checked separately. Setting
                    // MobileNoSec to a nonzero value while leaving this at 0 writes MobileNoSec
                    // but omits CountryCodeMobileNoSec.
                    if (CountryCodeMobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                public long MobileNoSec { get; set; }
                public bool ShouldSerializeMobileNoSec()
                {
                    if (MobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The primary address is always written, even when null. Only the secondary
                /// address is dropped when empty.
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
            }
            public class PhoneJSon
            {
                public long STDcode { get; set; }
                public string PhoneNo { get; set; }
            }
            public class FilingstatusJSon
            {
                /// <summary>
                /// A long with no rule, so an unset value goes out as 0.
                /// </summary>
                public long ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NewTaxRegimeDtlsJson NewTaxRegimeDtls { get; set; }
                /// <summary>
                /// A null NewTaxRegimeDtls is skipped by the attribute above. When it is present,
                /// its AssessmentYear and nested Form10IEDtls are written with no further checks.
                /// </summary>
                public class NewTaxRegimeDtlsJson
                {
                    public string AssessmentYear { get; set; }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        public long Form10IEAckNo { get; set; }
                    }
                }
                public string OptedOutNewTaxRegime { get; set; }
                public bool ShouldSerializeOptedOutNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(OptedOutNewTaxRegime))
                        return false;
                    else
                        return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OptedOutNewTaxRegimeDtlsJson OptedOutNewTaxRegimeDtls { get; set; }
                public class OptedOutNewTaxRegimeDtlsJson
                {
                    public string AssessmentYear { get; set; }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    /// <summary>
                    /// This is a separate type from the Form10IEDtlsJson nested in
                    /// NewTaxRegimeDtlsJson, even though the members match. Code that assigns one
                    /// to the other's property must use the enclosing class to name the right type.
                    /// </summary>
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        public long Form10IEAckNo { get; set; }
                    }
                }
                /// <summary>
                /// OptingNewTaxRegime is always written, including 0. The flat Form10IEDate and
                /// Form10IEAckNo below are separate from the values inside the nested detail
                /// objects, and each is dropped by its own empty or zero check.
                /// </summary>
                public long OptingNewTaxRegime { get; set; }
                public string Form10IEDate { get; set; }
                public bool ShouldSerializeForm10IEDate()
                {
                    if (string.IsNullOrEmpty(Form10IEDate))
                        return false;
                    else
                        return true;
                }
                public long Form10IEAckNo { get; set; }
                public bool ShouldSerializeForm10IEAckNo()
                {
                    if (Form10IEAckNo != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// SeventhProvisio139 is always written. Its value also controls whether
                /// clauseiv7provisio139i is written.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// Each flag and its amount below are checked separately. For example, a flag of
                /// "Y" with an amount of 0 writes the flag but drops the amount key.
                /// </summary>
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
                    if (AmtSeventhProvisio139i != 0)
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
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
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    // This rule tests SeventhProvisio139, not this property's own value. If
                    // SeventhProvisio139 is exactly "N", the key is omitted whatever
                    // clauseiv7provisio139i holds. "Y", "n", null or "" all lead to it being
                    // written, and because its own value is never checked, a null
                    // clauseiv7provisio139i is then written as null. The comparison is ordinal and
                    // case-sensitive.
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Only a null list is skipped. An empty list is not null, so it is written as [].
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
                /// independently when empty. Nothing requires them to appear together.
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
                /// ResidentialStatus is always written. ConditionsResStatus, which follows, is
                /// dropped when empty.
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
                /// A null jurisdiction object is skipped. When present, its list is written through
                /// JurisdictionresprevyrJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
                /// <summary>
                /// Both stay counts are longs with no rule, so they are written as 0 when unset.
                /// </summary>
                public long TotalPrStayIndiaPrevYr { get; set; }
                public long TotalPrStayIndia4PrecYr { get; set; }
                public string BenefitUs115HFlg { get; set; }
                public bool ShouldSerializeBenefitUs115HFlg()
                {
                    if (string.IsNullOrEmpty(BenefitUs115HFlg))
                        return false;
                    else
                        return true;
                }
                public string PortugeseCC5A { get; set; }
                public bool ShouldSerializePortugeseCC5A()
                {
                    if (string.IsNullOrEmpty(PortugeseCC5A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The flag is always written, and AssesseeRep is skipped when null. Nothing in
                /// this class ties one to the other, so the flag can be written while the detail
                /// object is absent.
                /// </summary>
                public string AsseseeRepFlg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseerepJSon AssesseeRep { get; set; }
                public string CompDirectorPrvYrFlg { get; set; }
                /// <summary>
                /// Each flag and detail-object pair that follows is checked independently: the flag
                /// is dropped when empty and the object when null.
                /// </summary>
                public bool ShouldSerializeCompDirectorPrvYrFlg()
                {
                    if (string.IsNullOrEmpty(CompDirectorPrvYrFlg))
                        return false;
                    else
                        return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CompdirectorprvyrJSon CompDirectorPrvYr { get; set; }
                public string PartnerInFirmFlg { get; set; }
                public bool ShouldSerializePartnerInFirmFlg()
                {
                    if (string.IsNullOrEmpty(PartnerInFirmFlg))
                        return false;
                    else
                        return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartnerinfirmJSon PartnerInFirm { get; set; }
                public string HeldUnlistedEqShrPrYrFlg { get; set; }
                public bool ShouldSerializeHeldUnlistedEqShrPrYrFlg()
                {
                    if (string.IsNullOrEmpty(HeldUnlistedEqShrPrYrFlg))
                        return false;
                    else
                        return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
                public string NriPEinIndia { get; set; }
                public bool ShouldSerializeNriPEinIndia()
                {
                    if (string.IsNullOrEmpty(NriPEinIndia))
                        return false;
                    else
                        return true;
                }
                public string NriSEPinIndia { get; set; }
                public bool ShouldSerializeNriSEPinIndia()
                {
                    if (string.IsNullOrEmpty(NriSEPinIndia))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AggrPaymentTransac and NumberOfUsers are always written, even as 0, and so is
                /// ForeignExchangeFlag, even when null.
                /// </summary>
                public long AggrPaymentTransac { get; set; }
                public long NumberOfUsers { get; set; }
                public string ForeignExchangeFlag { get; set; }
                public string FiiFpiFlag { get; set; }
                /// <summary>
                /// FiiFpiFlag and SebiRegnNo are each dropped when empty, and neither check looks
                /// at the other.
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
            }
            public class JurisdictionresprevyrJSon
            {
                /// <summary>
                /// The list itself has no ignore rule. So a non-null wrapper with a null list
                /// writes JurisdictionResPrevYrDtls as null, while a null wrapper is dropped by its
                /// parent.
                /// </summary>
                public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; }
            }
            /// <summary>
            /// Each entry pairs a jurisdiction with a TIN. Both are strings written with no
            /// conditions.
            /// </summary>
            public class JurisdictionresprevyrdtlsJSon
            {
                public string JurisdictionResidence { get; set; }
                public string TIN { get; set; }
            }
            public partial class AssesseerepJSon
            {
                /// <summary>
                /// RepName and RepAddress are always written. RepCapacity and RepPAN are dropped
                /// when empty.
                /// </summary>
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public bool ShouldSerializeRepCapacity()
                {
                    if (string.IsNullOrEmpty(RepCapacity))
                        return false;
                    else
                        return true;
                }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public bool ShouldSerializeRepPAN()
                {
                    if (string.IsNullOrEmpty(RepPAN))
                        return false;
                    else
                        return true;
                }
            }
        }
    }
}
