/*
 * Defines the object graph that Json.NET writes to, and reads from, the JSON for an ITR-6 return.
 * The root holds ITR, which holds ITR6, which holds one property for each form part or schedule
 * plus the creation and form metadata. Nothing here computes values: callers fill the properties
 * and hand the root to the serializer. Which keys appear is decided member by member.
 * NullValueHandling.Ignore drops a null property, ShouldSerialize methods drop blank strings and
 * zero numbers, JsonProperty renames keys that are not legal C# names, and members with neither
 * rule are written whatever their value.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        /// <summary>
        /// Root member, so the serialized document opens with an ITR key that wraps the ITR6
        /// object; the root adds only this one level of nesting.
        /// </summary>
        public ITRJSon ITR { get; set; }

        public partial class ITRJSon
        {
            /// <summary>
            /// Carries no ignore rule, so a null ITR6 is not dropped by this class; whether it is
            /// written as null is left to the serializer settings.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }
            /// <summary>
            /// Holds every part and schedule of the return as its own property. The attributed
            /// schedules vanish from the output when left null, so a caller leaves one out simply
            /// by never creating it. CreationInfo, Form_ITR6, the GEN and balance-sheet parts, both
            /// profit and loss parts, CorpScheduleBP, PartB_TI and PartB_TTI have no ignore rule of
            /// their own, so how a null one is written depends on the serializer settings.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// With no Order set, Json.NET normally writes properties in declaration order, so
                /// moving a member here can change the key order in the output.
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                /// <summary>
                /// Both balance-sheet variants lack an ignore rule, so an unused one is emitted or
                /// omitted according to the serializer settings, not this class.
                /// </summary>
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// Manufacturing and trading accounts come as a plain pair and an IndAS pair. Each
                /// is dropped when null, so only the pair a caller fills appears, while PARTA_PL
                /// and PARTA_PLIndAS have no such rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountIndASJSon ManufacturingAccountIndAS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountIndASJSon TradingAccountIndAS { get; set; }
                public PARTA_PLIndASJSon PARTA_PLIndAS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OL PARTA_OL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJSon ScheduleHP { get; set; }
                /// <summary>
                /// Unlike the schedules around it, CorpScheduleBP carries no ignore rule.
                /// </summary>
                public CorpScheduleBPJSon CorpScheduleBP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDCGJSon ScheduleDCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGJSon ScheduleCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCFLJson ScheduleCFL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleUDJSon ITRScheduleUD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJSon Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGBJSon Schedule80GGB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJSon Schedule80GGC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80IACJSon Schedule80IAC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80LAJson Schedule80LA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJSon Schedule80RA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJSon ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleMATJSon ScheduleMAT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleMATCJSon ScheduleMATC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTPSAJSon ScheduleTPSA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115TDJson Schedule115TD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1JSon ScheduleTR1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJSon ScheduleFA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSHJSon ScheduleSH { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleALJSon ScheduleAL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJSon ScheduleGST { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFDJSon ScheduleFD { get; set; }
                /// <summary>
                /// The JSON key is PartB-TI, and a hyphen cannot appear in a C# name, so the
                /// attribute maps the underscore name to it. Only the name is set, so this
                /// attribute does not drop a null PartB_TI.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                public PartB_TTIJSon PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJSon ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2JSon ScheduleTDS2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3JSon ScheduleTDS3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// Last member; like the attributed schedules above, it is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJSon Verification { get; set; }
            }

            /// <summary>
            /// Plain string holders with no serialization rules. Each of the six keys is written
            /// whenever CreationInfo is written, and a null string follows the serializer's null
            /// setting. Digest is stored exactly as the caller sets it; nothing here computes it.
            /// </summary>
            public class CreationInfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// The date is kept as text with no format enforced, so whatever string the caller
                /// sets is written unchanged.
                /// </summary>
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }
            /// <summary>
            /// Like CreationInfoJSon it has no omission rules, so all five keys appear whenever the
            /// object is written.
            /// </summary>
            public class Form_ITR6JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }

            public partial class PartA_GEN1JSon
            {
                /// <summary>
                /// Organisation identity and filing status make up this part; neither property is
                /// marked ignorable.
                /// </summary>
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }

                /// <summary>
                /// Identity block of the organisation. PAN, SecondaryAdd, DateOFFormOrIncorp,
                /// StatusOrCompanyType and DomesticCompFlg have no rule and are always written. The
                /// CIN and the business-commencement date are dropped when null or empty. The class
                /// name spells Orgfirm while the property is OrgFirmInfo; only the property name
                /// reaches the JSON.
                /// </summary>
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }

                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Json.NET calls a public bool method named ShouldSerialize plus the property
                    /// name before writing that property, and skips the property when it returns
                    /// false. Null and "" both return false here, so the key is absent rather than
                    /// empty. Whitespace-only text counts as present and is written. Reading JSON
                    /// ignores this method.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        if (string.IsNullOrEmpty(CINissuedByMCA))
                            return false;
                        else
                            return true;
                    }
                    public AddressJSon Address { get; set; }
                    public string SecondaryAdd { get; set; }
                    /// <summary>
                    /// Has no ignore rule, so this class does not suppress a null AlternateAddress;
                    /// its inner fields follow the same tests as Address.
                    /// </summary>
                    public AlternateAddressJSon AlternateAddress { get; set; }
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    /// <summary>
                    /// Same pattern as the CIN check: an unset or empty commencement date leaves
                    /// the key out, and any other text, even spaces, is written.
                    /// </summary>
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (string.IsNullOrEmpty(DateofBusCommencement))
                            return false;
                        else
                            return true;
                    }
                    public string StatusOrCompanyType { get; set; }
                    public string DomesticCompFlg { get; set; }
                    /// <summary>
                    /// Repeats the street part of AddressJSon field for field with identical rules,
                    /// but has no phone, mobile or e-mail members. A change to one address rule
                    /// must be repeated in the other class if the two blocks are to stay alike.
                    /// </summary>
                    public class AlternateAddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Passes the value straight to Shared.IsValidText with no null or empty
                        /// check first, so that method alone decides how a null ResidenceNo is
                        /// treated. The key is written only when it returns true.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else
                                return false;
                        }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// Two-step test. Null or empty returns false before Shared.IsValidText is
                        /// reached, so that method only ever sees non-empty text here. A non-empty
                        /// value is written only if it also passes IsValidText. Example: "" stops
                        /// at the first branch with false, while any non-empty name gets whatever
                        /// IsValidText returns.
                        /// </summary>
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
                        /// <summary>
                        /// Same two-step test as ResidenceName: blank is rejected first, then
                        /// IsValidText decides.
                        /// </summary>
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
                            // Like ResidenceNo, relies on Shared.IsValidText alone, null included.
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// City, state and country code have no rule and are always written with
                        /// the address.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so an unset value reads as 0. Returning false for 0
                        /// keeps the key out instead of writing "PinCode":0. Any non-zero value,
                        /// negative included, is written. Example: 0 is omitted and 110001 is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is dropped only when null or empty. The test is independent of
                        /// PinCode, so both keys appear if both are set.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Primary address with contact details. The street fields use the same tests
                    /// as AlternateAddressJSon, and the contact fields add zero checks and one
                    /// e-mail check. MobileNo and EmailAddress have no rule, so they are written
                    /// whatever their value.
                    /// </summary>
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        public bool ShouldSerializeResidenceNo()
                        {
                            // Written only when Shared.IsValidText accepts it; a null goes to that
                            // method unchecked.
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else
                                return false;
                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // Blank is rejected before Shared.IsValidText is consulted, as in the
                            // alternate address.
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
                            // Same two-step blank-then-IsValidText test as ResidenceName.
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
                            // IsValidText alone decides, with no blank check first.
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            // 0 means no pin code was set and suppresses the key.
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            // Omitted only when null or empty.
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Landline pair. A null Phone drops the whole key, but once a Phone object
                        /// exists both numbers are written, zeros included, because PhoneJSon has
                        /// no rules.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        public class PhoneJSon
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                        /// <summary>
                        /// The mobile country code is an int where 0 stands for unset; the method
                        /// below omits it in that case.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }

                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            if (CountryCodeMobile != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The primary mobile number has no ShouldSerialize method, so it is
                        /// written even when 0, unlike the secondary number.
                        /// </summary>
                        public long MobileNo { get; set; }

                        /// <summary>
                        /// The secondary country code and number are checked independently. A
                        /// non-zero code with a zero number writes only the code key, and the
                        /// reverse writes only the number.
                        /// </summary>
                        public long CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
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
                        /// The primary e-mail is always written; only the secondary one below is
                        /// suppressed when blank.
                        /// </summary>
                        public string EmailAddress { get; set; }

                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// The current name is always written. The old name appears only when it is
                    /// non-empty, so leaving OrgOldName null or empty keeps the key out.
                    /// </summary>
                    public class AssesseeNameJSon
                    {

                        public string SurNameOrOrgName { get; set; }

                        public string OrgOldName { get; set; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (string.IsNullOrEmpty(OrgOldName))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                public partial class FilingStatusJSon
                {
                    /// <summary>
                    /// ReturnFileSec is always written. Below it, each string with a
                    /// ShouldSerialize method is dropped when null or empty, and each long with one
                    /// is dropped at 0. ResidentialStatus, FinancialStmtFlag, UnderLiquidation,
                    /// FiiFpiFlag, Sec581AFlag, AsseseeRepFlg, StartUpDPIITFlag and
                    /// ItrFilingDueDate carry no rule and are always written.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    public long ReceiptNo { get; set; }
                    /// <summary>
                    /// 0L is treated as absent. Example: ReceiptNo = 0 gives no key, and ReceiptNo
                    /// = 123 gives "ReceiptNo":123.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0L)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The original filing date, notice date and notice number each disappear when
                    /// blank, independently of one another and of ReceiptNo; nothing here checks
                    /// that they are set together.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else
                            return true;
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (string.IsNullOrEmpty(NoticeDateUnderSec))
                            return false;
                        else
                            return true;
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (string.IsNullOrEmpty(UniqueNumNoticeUs))
                            return false;
                        else
                            return true;
                    }
                    public string ResidentialStatus { get; set; }
                    /// <summary>
                    /// Each 115BA field is checked on its own, so setting Section115BA does not
                    /// force Section115BAAY, the receipt number or the filed date to appear.
                    /// </summary>
                    public string Section115BA { get; set; }
                    public bool ShouldSerializeSection115BA()
                    {
                        if (string.IsNullOrEmpty(Section115BA))
                            return false;
                        else
                            return true;
                    }
                    public string Section115BAAY { get; set; }
                    public bool ShouldSerializeSection115BAAY()
                    {
                        if (string.IsNullOrEmpty(Section115BAAY))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Zero marks the receipt number as unset and drops the key.
                    /// </summary>
                    public long ReceiptNo115BA { get; set; }
                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        if (ReceiptNo115BA != 0L)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The JSON key begins with a digit, which a C# name cannot, so the property is
                    /// called BAFormFiledDate and mapped to that key here.
                    /// </summary>
                    [JsonProperty("115BAFormFiledDate")]
                    public string BAFormFiledDate { get; set; }
                    /// <summary>
                    /// Json.NET matches ShouldSerialize methods to the C# property name, not the
                    /// JSON key, so this method must keep the BAFormFiledDate name. Renaming one
                    /// without the other would silently stop the check from running.
                    /// </summary>
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        if (string.IsNullOrEmpty(BAFormFiledDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Section115CurrAY and SectionCurrAY are separate keys with separate checks,
                    /// so both can be written at once.
                    /// </summary>
                    public string Section115CurrAY { get; set; }
                    public bool ShouldSerializeSection115CurrAY()
                    {
                        if (string.IsNullOrEmpty(Section115CurrAY))
                            return false;
                        else
                            return true;
                    }
                    public string SectionCurrAY { get; set; }
                    public bool ShouldSerializeSectionCurrAY()
                    {
                        if (string.IsNullOrEmpty(SectionCurrAY))
                            return false;
                        else
                            return true;
                    }
                    public string Section115CurrAYDate { get; set; }
                    public bool ShouldSerializeSection115CurrAYDate()
                    {
                        if (string.IsNullOrEmpty(Section115CurrAYDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Zero omits the current-year receipt number.
                    /// </summary>
                    public long Section115CurrAYRecNo { get; set; }
                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        if (Section115CurrAYRecNo != 0L)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// GrossReceipt is text, not a number, so it is omitted when empty rather than
                    /// when zero; the string "0" is non-empty and is written.
                    /// </summary>
                    public string GrossReceipt { get; set; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (string.IsNullOrEmpty(GrossReceipt))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ResidentSec90, NRI_PE and NriSEPinIndia are each dropped on their own when
                    /// blank.
                    /// </summary>
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        if (string.IsNullOrEmpty(ResidentSec90))
                            return false;
                        else
                            return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (string.IsNullOrEmpty(NRI_PE))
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
                    /// AggrPaymentTransac and NumberOfUsers are longs dropped at zero, so a real
                    /// zero cannot be written for either.
                    /// </summary>
                    public long AggrPaymentTransac { get; set; }
                    public bool ShouldSerializeAggrPaymentTransac()
                    {
                        if (AggrPaymentTransac != 0L)
                            return true;
                        else
                            return false;
                    }
                    public long NumberOfUsers { get; set; }
                    public bool ShouldSerializeNumberOfUsers()
                    {
                        // The int literal 0 is widened to long, so this is the same test as the 0L
                        // checks above.
                        if (NumberOfUsers != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The registration law and the act description, number and date are four
                    /// independent blank checks.
                    /// </summary>
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        if (string.IsNullOrEmpty(RegistratedLaw))
                            return false;
                        else
                            return true;
                    }
                    public string ActDesc { get; set; }
                    public bool ShouldSerializeActDesc()
                    {
                        if (string.IsNullOrEmpty(ActDesc))
                            return false;
                        else
                            return true;
                    }
                    public string ActRegNo { get; set; }
                    public bool ShouldSerializeActRegNo()
                    {
                        if (string.IsNullOrEmpty(ActRegNo))
                            return false;
                        else
                            return true;
                    }
                    public string ActRegDate { get; set; }
                    public bool ShouldSerializeActRegDate()
                    {
                        if (string.IsNullOrEmpty(ActRegDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// FinancialStmtFlag has no rule, while IsIfsc below is dropped when blank.
                    /// </summary>
                    public string FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        if (string.IsNullOrEmpty(IsIfsc))
                            return false;
                        else
                            return true;
                    }
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
                    /// <summary>
                    /// The SEBI registration number is omitted when blank, regardless of FiiFpiFlag
                    /// above, which is always written.
                    /// </summary>
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        else
                            return true;
                    }
                    public string Sec581AFlag { get; set; }
                    /// <summary>
                    /// The representative flag is always written, but AssesseeRep below is dropped
                    /// when null, so the flag can appear without any details.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// StartUpDPIITFlag is always written. The recognition number, certificate flag
                    /// and number, Form 2 flag and its filing date each appear only when non-empty.
                    /// </summary>
                    public string StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                            return false;
                        else
                            return true;
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (string.IsNullOrEmpty(InterMinisterialCertFlag))
                            return false;
                        else
                            return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (string.IsNullOrEmpty(CertificationNumber))
                            return false;
                        else
                            return true;
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        if (string.IsNullOrEmpty(Form2AccordPara5DPIITFlag))
                            return false;
                        else
                            return true;
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        if (string.IsNullOrEmpty(DateOfFilingForm2))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The due date has no rule and is written whatever its value, with a null
                    /// following the serializer's null setting.
                    /// </summary>
                    public string ItrFilingDueDate { get; set; }

                }
            }
        }
    }
}
