/*
 * Defines the object model that Newtonsoft.Json reads and writes for an ITR6 JSON document.
 * ITR6U_25MainJson.ITR holds an ITRJSon, whose ITR6 property holds one object per section, and
 * most section types are nested classes declared alongside it. What appears in the output is
 * decided in two ways: JsonProperty attributes that drop null objects or rename keys, and public
 * ShouldSerialize{Property} methods that Newtonsoft calls while writing to drop empty strings or
 * zero numbers. Neither mechanism affects reading: when a key is absent from the input, the
 * property keeps its default value of null or 0.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        /// <summary>
        /// With the default contract resolver each key is the C# property name, so serializing an
        /// instance produces {"ITR":{"ITR6":{...}}}. Renaming a property here changes the key
        /// unless a JsonProperty name is added to keep the old one.
        /// </summary>
        public ITRJSon ITR { get; set; }
        
        public partial class ITRJSon 
        {
            /// <summary>
            /// This property has no NullValueHandling attribute, so a null ITR6 follows the
            /// serializer's own settings. Under default settings it is written as "ITR6":null
            /// rather than being left out.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }

            /// <summary>
            /// Holds one property per section. Properties marked NullValueHandling.Ignore disappear
            /// from the output when left null, so a caller drops a schedule by simply not assigning
            /// it. The others follow the serializer settings and are written as null when unset
            /// under the defaults: CreationInfo, Form_ITR6, PartA_GEN1, PartA_GEN2For6,
            /// PartA_139_8A, PartB_ATI, both PARTA_BS properties, both PARTA_PL properties,
            /// CorpScheduleBP, PartB_TI and PartB_TTI.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// Has no null-handling attribute, so the key is written even when no
                /// CreationInfoJSon has been assigned.
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
	            /// <summary>
	            /// The JSON key contains a hyphen, which is not legal in a C# identifier, so the
	            /// attribute binds "PartB-ATI" to PartB_ATI. The string must stay exactly as the
	            /// document expects, because reading matches by key. The attribute sets only the
	            /// name, so null handling still comes from the serializer settings.
	            /// </summary>
	            [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// Both balance-sheet properties, this one and PARTA_BSIndAS, lack the Ignore
                /// attribute. Whichever one is unused is still written, as null under default
                /// settings.
                /// </summary>
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// With Ignore, leaving ManufacturingAccount null removes the
                /// "ManufacturingAccount" key entirely instead of writing null. The same holds for
                /// TradingAccount and for the IndAS pair below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                /// <summary>
                /// PARTA_PL and PARTA_PLIndAS are written whether or not they are set, unlike the
                /// manufacturing and trading accounts placed next to them.
                /// </summary>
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
                /// CorpScheduleBP, unlike the schedules around it, has no Ignore attribute, so its
                /// key is present in the output even when it is null.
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
                public ScheduleBBSJSon ScheduleBBS { get; set; }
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
                /// Maps the hyphenated key "PartB-TI" in the same way as PartB-ATI. Only the name
                /// is set, so a null value is still written under default settings.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// No attribute here, so "PartB_TTI" is always emitted as a key.
                /// </summary>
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
                /// Verification is dropped from the output when null, so an unsigned or unverified
                /// document can be produced by leaving it unassigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJSon Verification { get; set; }
            }
	        /// <summary>
	        /// All six members are unguarded strings. Each one is written on every serialization,
	        /// and under default settings an unset member appears as null.
	        /// </summary>
	        public class CreationInfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// The date is held as plain text. Whatever string is assigned is written
                /// unchanged, because this class does no date parsing or formatting.
                /// </summary>
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                /// <summary>
                /// Digest is carried as opaque text. Nothing in this class computes or checks it.
                /// </summary>
                public string Digest { get; set; }
            }
            /// <summary>
            /// Holds the form identification strings. None of them has a guard, so all five keys
            /// are always present.
            /// </summary>
            public class Form_ITR6JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// AssessmentYear is a string, so its format is whatever the caller supplies.
                /// </summary>
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            public partial class PartA_GEN1JSon
            {
                /// <summary>
                /// The key comes from the property name, so it is written as "OrgFirmInfo" even
                /// though the type is spelled OrgfirmInfoJSon.
                /// </summary>
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }

                /// <summary>
                /// Holds the organisation's identity, address and dates. Optional strings are
                /// guarded so that they vanish when empty, while PAN, StatusOrCompanyType,
                /// DomesticCompFlg and DateOFFormOrIncorp are always written.
                /// </summary>
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize plus the
                    /// property name while writing, and skips the property when it returns false.
                    /// For example, null or "" omits "CINissuedByMCA", but " " is not empty, so it
                    /// is still written.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        if (string.IsNullOrEmpty(CINissuedByMCA))
                            return false;
                        else
                            return true;
                    }
                    public AddressJSon Address { get; set; }
                    /// <summary>
                    /// Has no guard, so an unset incorporation date is written as null under
                    /// default settings rather than being omitted.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    /// <summary>
                    /// Omitted when null or empty. A set value is written as the raw string.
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
                    /// Serializes the address with per-field rules. Text fields are filtered
                    /// through Shared.IsValidText or an emptiness check, and numeric fields are
                    /// filtered by testing for zero. CityOrTownOrDistrict, StateCode, CountryCode,
                    /// MobileNo and EmailAddress have no guard.
                    /// </summary>
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Whether ResidenceNo is written depends only on Shared.IsValidText. There
                        /// is no emptiness check first, so what happens with null or "" is decided
                        /// entirely by that helper.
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
                        /// Null and "" return false before Shared.IsValidText is reached, so the
                        /// helper never receives an empty value for this field. A non-empty value
                        /// is written only when the helper accepts it.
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
                        /// <summary>
                        /// Like ResidenceNo, this field relies solely on Shared.IsValidText,
                        /// without the emptiness short-circuit used for ResidenceName and
                        /// RoadOrStreet.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// City, state code and country code are unguarded and written on every
                        /// serialization, as null when unset under default settings.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so 0 stands for "not set". There is no separate null
                        /// state.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Returns true for any non-zero value, negatives included. A PinCode of 0
                        /// removes the "PinCode" key, while 123456 is written as 123456.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// ZipCode is omitted when null or empty. It is independent of PinCode, so
                        /// both, either or neither may appear.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Phone is dropped when null. When it is set, both of its numbers are
                        /// written, because PhoneJSon has no guards.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        public int CountryCodeMobile { get; set; }
                        /// <summary>
                        /// A CountryCodeMobile of 0 omits the key. Any other value is written.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            if (CountryCodeMobile != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// MobileNo has no guard, so a value of 0 is written as 0 rather than
                        /// omitted.
                        /// </summary>
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// The secondary country code is a long while the primary one is an int.
                        /// Both are still omitted only when they are exactly zero.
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
                        /// <summary>
                        /// MobileNoSec is checked on its own. A secondary number can therefore be
                        /// written without its country code, or the reverse, if only one of them is
                        /// non-zero.
                        /// </summary>
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec != 0)
                                return true;
                            else
                                return false;
                        }
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        /// <summary>
                        /// Omitted when null or empty. The primary EmailAddress above has no such
                        /// guard.
                        /// </summary>
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Both parts are numeric with no guards, so zeros are written as 0, and
                        /// leading zeros in the source digits cannot be carried in a long.
                        /// </summary>
                        public class PhoneJSon
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                    }
                    /// <summary>
                    /// SurNameOrOrgName is always written. OrgOldName appears only when it holds
                    /// text.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        /// <summary>
                        /// Null or "" omits "OrgOldName" from the output.
                        /// </summary>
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
                    /// ReturnFileSec and ResidentialStatus are unguarded. Nearly every other member
                    /// of FilingStatusJSon is omitted when it is empty or zero.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    public long ReceiptNo { get; set; }
                    /// <summary>
                    /// A ReceiptNo of 0 means no receipt and omits the key. A value such as 42 is
                    /// written as 42.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// OrigRetFiledDate is a plain string and is dropped when null or empty. No
                    /// date validation takes place here.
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
                    /// Section115BA, Section115BAAY, ReceiptNo115BA and BAFormFiledDate each have
                    /// their own guard. The code does not tie them together, so any subset may
                    /// appear.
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
                    public long ReceiptNo115BA { get; set; }
                    /// <summary>
                    /// A ReceiptNo115BA of 0 omits the key, following the same zero-means-unset
                    /// rule as ReceiptNo.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        if (ReceiptNo115BA != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The JSON key begins with a digit, which a C# identifier cannot, so the
                    /// attribute maps "115BAFormFiledDate" onto BAFormFiledDate.
                    /// </summary>
                    [JsonProperty("115BAFormFiledDate")]
                    public string BAFormFiledDate { get; set; }
                    /// <summary>
                    /// The method name must match the C# property name BAFormFiledDate, not the
                    /// JSON key. Renaming the property without renaming this method would stop the
                    /// guard from being applied.
                    /// </summary>
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        if (string.IsNullOrEmpty(BAFormFiledDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Section115CurrAY and SectionCurrAY are separate keys, each with its own
                    /// emptiness guard.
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
                    public long Section115CurrAYRecNo { get; set; }
                    /// <summary>
                    /// A Section115CurrAYRecNo of 0 removes the key, so a receipt number of zero
                    /// cannot be sent.
                    /// </summary>
                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        if (Section115CurrAYRecNo != 0)
                            return true;
                        else
                            return false;
                    }
                    public string GrossReceipt { get; set; }
                    /// <summary>
                    /// GrossReceipt is held as a string, so it is written exactly as given and
                    /// omitted only when null or empty.
                    /// </summary>
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (string.IsNullOrEmpty(GrossReceipt))
                            return false;
                        else
                            return true;
                    }
                    public string ResidentSec90 { get; set; }
                    /// <summary>
                    /// ResidentSec90, NRI_PE and NriSEPinIndia are each written only when they hold
                    /// a non-empty string.
                    /// </summary>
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
                    public long AggrPaymentTransac { get; set; }
                    public bool ShoulSerializeAggrPaymentTransac()
                    {
                        if (AggrPaymentTransac != 0)
                            return true;
                        else
                            return false;
                    }
                    public long NumberOfUsers { get; set; }
                    public bool ShoulSerializeNumberOfUsers()
                    {
                        if (NumberOfUsers != 0)
                            return true;
                        else
                            return false;
                    }
                    public string RegistratedLaw { get; set; }
                    /// <summary>
                    /// RegistratedLaw, ActDesc, ActRegNo and ActRegDate are each guarded
                    /// independently. Filling one does not force the others to be written.
                    /// </summary>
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
                    /// FinancialStmtFlag has no guard and is always written.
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
                    /// <summary>
                    /// UnderLiquidation and FiiFpiFlag are always written. SebiRegnNo, just below,
                    /// appears only when non-empty.
                    /// </summary>
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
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
                    /// The flag and the AssesseeRep object are independent. The flag is always
                    /// written, and the object only when it is non-null.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// StartUpDPIITFlag is always written. The recognition number, certificate
                    /// flag, certification number, Form2 flag and filing date that follow are each
                    /// written only when non-empty.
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
                    public string ItrFilingDueDate { get; set; }
                    /// <summary>
                    /// ItrFilingDueDate is omitted when null or empty and is otherwise written as
                    /// the raw string.
                    /// </summary>
                    public bool ShouldSerializeItrFilingDueDate()
                    {
                        if (string.IsNullOrEmpty(ItrFilingDueDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// LEIDtls has no null-handling attribute, so under default settings a null
                    /// value is written as "LEIDtls":null. The guards inside LEIDtlsJSon act only
                    /// once an object is assigned.
                    /// </summary>
                    public LEIDtlsJSon LEIDtls { get; set; }
                    public string ifMSME { get; set; }
                    /// <summary>
                    /// The method name keeps the property's lowercase "if" prefix exactly.
                    /// Newtonsoft looks up ShouldSerialize plus the exact property name, so the
                    /// casing must stay in step with the property.
                    /// </summary>
                    public bool ShouldSerializeifMSME()
                    {
                        if (string.IsNullOrEmpty(ifMSME))
                            return false;
                        else
                            return true;
                    }
                    public string RegNumMSMEDAct2006 { get; set; }
                    /// <summary>
                    /// RegNumMSMEDAct2006 is guarded separately from ifMSME, so either one can
                    /// appear without the other.
                    /// </summary>
                    public bool ShouldSerializeRegNumMSMEDAct2006()
                    {
                        if (string.IsNullOrEmpty(RegNumMSMEDAct2006))
                            return false;
                        else
                            return true;
                    }
                    public string Cndnfor44AB { get; set; }
                    /// <summary>
                    /// Cndnfor44AB is omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (string.IsNullOrEmpty(Cndnfor44AB))
                            return false;
                        else
                            return true;
                    }
                    public partial class LEIDtlsJSon
                    {
                        public string LEINumber { get; set; }
                        /// <summary>
                        /// Only LEINumber is guarded. An LEIDtlsJSon whose number is empty still
                        /// writes ValidUptoDate, as null when that is unset under default settings.
                        /// </summary>
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ValidUptoDate is an unguarded string, written as given. No date checks
                        /// happen here.
                        /// </summary>
                        public string ValidUptoDate { get; set; }
                    }
                }
            }
        }
    }
}
