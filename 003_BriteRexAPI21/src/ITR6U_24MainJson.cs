/*
 * Defines nested data classes whose shape mirrors a JSON document, read and written with
 * Newtonsoft.Json. ITR6U_24MainJson holds ITR, which holds ITR6, which holds one property per
 * section of the document. Many sections are marked to be left out when null. Inside the
 * general-information section, most optional fields have a matching ShouldSerialize method that
 * Json.NET calls by name during serialization. These methods leave out empty strings and zero
 * numbers, so output carries only filled fields. No state is shared and no call order is needed
 * beyond building the object graph before serializing it.
 */
using Newtonsoft.Json;
using System;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        /// <summary>
        /// Root of the object graph. Unless the serializer settings say otherwise, a null ITR is
        /// written as an explicit JSON null, because this property has no null-handling attribute.
        /// </summary>
        public ITRJSon ITR { get; set; }

        public partial class ITRJSon
        {
            /// <summary>
            /// Single child of ITRJSon. With default settings the JSON has the nesting ITR → ITR6 →
            /// sections, matching these property names.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }
        
            /// <summary>
            /// Container for every section of the document, one property per section. The property
            /// name becomes the JSON key unless a JsonProperty attribute gives another name.
            /// Sections without NullValueHandling.Ignore are written even when null, as a JSON null
            /// under default settings. Sections with the attribute disappear from the output when
            /// null, so callers can leave unused sections unset.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// Metadata block. Its own fields carry no ShouldSerialize methods, so each one is
                /// written, including nulls under default settings.
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# identifier cannot hold, so the
                /// attribute maps the key "PartB-ATI" onto the property PartB_ATI in both
                /// directions.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// Has no null-handling attribute, so a null value here is written as a JSON null
                /// under default serializer settings rather than being left out.
                /// </summary>
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// NullValueHandling.Ignore on a property overrides the serializer default for that
                /// property only: when ManufacturingAccount is null, the key is skipped on output.
                /// On input, a missing key simply leaves the property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                /// <summary>
                /// Written even when null, like the other profit-and-loss and balance-sheet
                /// properties that have no attribute. Only the manufacturing and trading blocks
                /// around it are optional.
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
                /// One of the few schedule properties with no attribute. A null CorpScheduleBP is
                /// still written as a key with a null value under default settings.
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
                /// Same hyphen mapping as PartB-ATI: the key "PartB-TI" is bound to PartB_TI.
                /// Renaming the property does not change the JSON key while the attribute stays.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// Has no attribute, so a null PartB_TTI is written rather than omitted.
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
                /// Last section in declaration order. Json.NET writes properties in declaration
                /// order by default, so moving properties in this class changes the key order in
                /// the output JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJSon Verification { get; set; }
            }
            /// <summary>
            /// Metadata about the software and the creation of the JSON. All fields are plain
            /// strings with no validation or formatting here.
            /// </summary>
            public class CreationInfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// Stored as a string, so no date parsing or formatting happens in this class.
                /// Whatever text the caller sets is written unchanged.
                /// </summary>
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                /// <summary>
                /// Plain string with no computation here. Any value must be set by calling code
                /// before serialization.
                /// </summary>
                public string Digest { get; set; }
            }
            /// <summary>
            /// Identifies the form and its schema. Every field is a string that is always written,
            /// as a JSON null under default settings when unset.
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
                /// Organisation details. No attribute, so a null value is written as a JSON null.
                /// </summary>
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                /// <summary>
                /// Filing details. Also written when null, since it has no attribute.
                /// </summary>
                public FilingStatusJSon FilingStatus { get; set; }
                /// <summary>
                /// Identity, address and status of the filer. Optional strings here are dropped
                /// from output when null or empty through ShouldSerialize methods.
                /// </summary>
                public class OrgfirmInfoJSon
                {
                    /// <summary>
                    /// Nested name block. It is always written because it has no ShouldSerialize
                    /// method or null-handling attribute.
                    /// </summary>
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Json.NET calls a public bool method named ShouldSerialize plus the property
                    /// name before writing that property, and skips the property when it returns
                    /// false. Null and "" both return false here, so CINissuedByMCA is left out;
                    /// any other text, including whitespace, is written. This only affects output;
                    /// deserialization ignores these methods.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        if (String.IsNullOrEmpty(CINissuedByMCA))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The address block has no ShouldSerialize method, so it is always written, as
                    /// a JSON null under default settings when unset.
                    /// </summary>
                    public AddressJSon Address { get; set; }
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    /// <summary>
                    /// Same rule as CINissuedByMCA: a null or empty DateofBusCommencement is
                    /// omitted, and any other string is written unchanged, with no date check.
                    /// </summary>
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (String.IsNullOrEmpty(DateofBusCommencement))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// StatusOrCompanyType and DomesticCompFlg have no condition, so they are
                    /// always written, even when null.
                    /// </summary>
                    public string StatusOrCompanyType { get; set; }
                    public string DomesticCompFlg { get; set; }

                    /// <summary>
                    /// Postal and contact details. Numeric fields use 0 as "not set" because int
                    /// and long default to 0. For most of them a ShouldSerialize method drops the
                    /// value when it is 0. String fields mix plain emptiness checks with calls to
                    /// Shared.IsValidText.
                    /// </summary>
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// The result depends entirely on Shared.IsValidText. Unlike ResidenceName,
                        /// there is no null-or-empty check first, so that method's handling of null
                        /// or "" decides whether the key is written.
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
                        /// Null and "" are rejected before Shared.IsValidText is called, so that
                        /// method only ever sees non-empty text here. A non-empty value is written
                        /// only when IsValidText returns true.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (String.IsNullOrEmpty(ResidenceName))
                                return false;
                            else if (Shared.IsValidText(ResidenceName))
                                return true;
                            else
                                return false;
                        }

                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// Same two-step rule as ResidenceName: empty values are skipped at once,
                        /// and non-empty values must also pass Shared.IsValidText to be written.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (String.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else if (Shared.IsValidText(RoadOrStreet))
                                return true;
                            else
                                return false;
                        }

                        public string LocalityOrArea { get; set; }
                        /// <summary>
                        /// Like ResidenceNo, this goes straight to Shared.IsValidText with no
                        /// emptiness check.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode have no condition and
                        /// are always written, including as null.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// An int, so an unset value is 0 rather than null.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Leaves PinCode out only when it is exactly 0. For example, 0 leaves the
                        /// key out and 560001 writes "PinCode": 560001. A negative number is still
                        /// written, since only zero is tested.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Null or empty ZipCode is skipped. This lets an address carry either
                        /// PinCode or ZipCode while the unused one stays out of the JSON.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (String.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// When Phone is null the whole phone block is skipped. When it is set,
                        /// both of its numbers are written, because PhoneJSon has no conditions.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        /// <summary>
                        /// Country code of the main mobile number. A value of 0 means unset and the
                        /// key is left out.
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
                        /// MobileNo has no ShouldSerialize method, so it is always written, and an
                        /// unset value appears as 0.
                        /// </summary>
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// The secondary mobile's country code and number are checked separately.
                        /// Setting only one of them writes only that one; a 0 in either drops just
                        /// that key.
                        /// </summary>
                        public long CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Written only when it is not 0. For example, 9876543210 is written and 0
                        /// is omitted.
                        /// </summary>
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// EmailAddress has no condition and is always written; only the secondary
                        /// address is optional.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        /// <summary>
                        /// The secondary email is omitted when null or "". No format check is done
                        /// here.
                        /// </summary>
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (String.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Landline number as two longs. Both are written whenever the Phone object
                        /// exists, including values of 0.
                        /// </summary>
                        public class PhoneJSon
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }

                    }
                    /// <summary>
                    /// The organisation's name. Only OrgOldName is optional.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        /// <summary>
                        /// SurNameOrOrgName has no condition, so it is always written, even when
                        /// null.
                        /// </summary>
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        /// <summary>
                        /// A null or empty OrgOldName is left out, and any other string is written.
                        /// </summary>
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (String.IsNullOrEmpty(OrgOldName))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                public partial class FilingStatusJSon
                {
                    /// <summary>
                    /// Nested block with no condition, always written.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    /// <summary>
                    /// long with 0 meaning "no receipt number". Zero leaves the key out and any
                    /// other value is written.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Each string field from here down that has a ShouldSerialize method follows
                    /// the same rule: null or "" leaves the key out, and any other text is written
                    /// as is.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (String.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else
                            return true;
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (String.IsNullOrEmpty(NoticeDateUnderSec))
                            return false;
                        else
                            return true;
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (String.IsNullOrEmpty(UniqueNumNoticeUs))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ResidentialStatus has no ShouldSerialize method and is always written.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    /// <summary>
                    /// Section115BA, Section115BAAY, ReceiptNo115BA and the form date below are
                    /// checked one by one. Nothing here requires them to be set together, so the
                    /// JSON can carry any mix of them.
                    /// </summary>
                    public string Section115BA { get; set; }
                    public bool ShouldSerializeSection115BA()
                    {
                        if (String.IsNullOrEmpty(Section115BA))
                            return false;
                        else
                            return true;
                    }
                    public string Section115BAAY { get; set; }
                    public bool ShouldSerializeSection115BAAY()
                    {
                        if (String.IsNullOrEmpty(Section115BAAY))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Zero means unset and the key is left out; any non-zero number is written.
                    /// </summary>
                    public long ReceiptNo115BA { get; set; }
                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        if (ReceiptNo115BA != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The JSON key "115BAFormFiledDate" starts with a digit, which a C# identifier
                    /// cannot, so the attribute binds it to BAFormFiledDate. Json.NET still finds
                    /// the ShouldSerializeBAFormFiledDate method by the property name, not by the
                    /// JSON key.
                    /// </summary>
                    [JsonProperty("115BAFormFiledDate")]
                    public string BAFormFiledDate { get; set; }
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        if (String.IsNullOrEmpty(BAFormFiledDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Section115CurrAY and SectionCurrAY are separate keys with separate checks.
                    /// Setting one does not affect whether the other is written.
                    /// </summary>
                    public string Section115CurrAY { get; set; }
                    public bool ShouldSerializeSection115CurrAY()
                    {
                        if (String.IsNullOrEmpty(Section115CurrAY))
                            return false;
                        else
                            return true;
                    }
                    public string SectionCurrAY { get; set; }
                    public bool ShouldSerializeSectionCurrAY()
                    {
                        if (String.IsNullOrEmpty(SectionCurrAY))
                            return false;
                        else
                            return true;
                    }
                    public string Section115CurrAYDate { get; set; }
                    public bool ShouldSerializeSection115CurrAYDate()
                    {
                        if (String.IsNullOrEmpty(Section115CurrAYDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Receipt number stored as a long: 0 leaves it out, and any other value is
                    /// written.
                    /// </summary>
                    public long Section115CurrAYRecNo { get; set; }
                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        if (Section115CurrAYRecNo != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Stored as a string, not a number, so the empty check, not a zero check,
                    /// decides whether it appears. "0" is non-empty and is written.
                    /// </summary>
                    public string GrossReceipt { get; set; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (String.IsNullOrEmpty(GrossReceipt))
                            return false;
                        else
                            return true;
                    }
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        if (String.IsNullOrEmpty(ResidentSec90))
                            return false;
                        else
                            return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (String.IsNullOrEmpty(NRI_PE))
                            return false;
                        else
                            return true;
                    }
                    public string NriSEPinIndia { get; set; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        if (String.IsNullOrEmpty(NriSEPinIndia))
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
                    /// <summary>
                    /// The registration fields (RegistratedLaw, ActDesc, ActRegNo, ActRegDate) are
                    /// each left out independently when null or empty.
                    /// </summary>
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        if (String.IsNullOrEmpty(RegistratedLaw))
                            return false;
                        else
                            return true;
                    }
                    public string ActDesc { get; set; }
                    public bool ShouldSerializeActDesc()
                    {
                        if (String.IsNullOrEmpty(ActDesc))
                            return false;
                        else
                            return true;
                    }
                    public string ActRegNo { get; set; }
                    public bool ShouldSerializeActRegNo()
                    {
                        if (String.IsNullOrEmpty(ActRegNo))
                            return false;
                        else
                            return true;
                    }
                    public string ActRegDate { get; set; }
                    public bool ShouldSerializeActRegDate()
                    {
                        if (String.IsNullOrEmpty(ActRegDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// FinancialStmtFlag has no condition and is always written.
                    /// </summary>
                    public string FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        if (String.IsNullOrEmpty(IsIfsc))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// UnderLiquidation and FiiFpiFlag are always written; only SebiRegnNo next to
                    /// them is dropped when empty.
                    /// </summary>
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (String.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Sec581AFlag and AsseseeRepFlg are always written, even when null.
                    /// </summary>
                    public string Sec581AFlag { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// The representative details block is skipped entirely when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// StartUpDPIITFlag is always written. The recognition number, certificate
                    /// fields and Form 2 fields after it are each optional and dropped when null or
                    /// empty.
                    /// </summary>
                    public string StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (String.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Checked on its own, like the fields around it: nothing ties whether it is
                    /// written to the value of StartUpDPIITFlag.
                    /// </summary>
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (String.IsNullOrEmpty(InterMinisterialCertFlag))
                            return false;
                        else
                            return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (String.IsNullOrEmpty(CertificationNumber))
                            return false;
                        else
                            return true;
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        if (String.IsNullOrEmpty(Form2AccordPara5DPIITFlag))
                            return false;
                        else
                            return true;
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        if (String.IsNullOrEmpty(DateOfFilingForm2))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Another date held as a string; an empty value is omitted and nothing is
                    /// parsed.
                    /// </summary>
                    public string ItrFilingDueDate { get; set; }
                    public bool ShouldSerializeItrFilingDueDate()
                    {
                        if (String.IsNullOrEmpty(ItrFilingDueDate))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// No condition and no null-handling attribute, so the LEIDtls block is written
                    /// even when null under default settings.
                    /// </summary>
                    public LEIDtlsJSon LEIDtls { get; set; }
                    /// <summary>
                    /// The method name must match the property's case exactly,
                    /// ShouldSerializeifMSME, for Json.NET to find it. Renaming the property
                    /// without renaming the method stops the check from running.
                    /// </summary>
                    public string ifMSME { get; set; }
                    public bool ShouldSerializeifMSME()
                    {
                        if (String.IsNullOrEmpty(ifMSME))
                            return false;
                        else
                            return true;
                    }
                    public string RegNumMSMEDAct2006 { get; set; }
                    public bool ShouldSerializeRegNumMSMEDAct2006()
                    {
                        if (String.IsNullOrEmpty(RegNumMSMEDAct2006))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Last optional string of the filing block, dropped when null or "".
                    /// </summary>
                    public string Cndnfor44AB { get; set; }
                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (String.IsNullOrEmpty(Cndnfor44AB))
                            return false;
                        else
                            return true;
                    }

                    public partial class LEIDtlsJSon
                    {
                        /// <summary>
                        /// Left out when null or empty, so an LEIDtls block can hold only
                        /// ValidUptoDate.
                        /// </summary>
                        public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (String.IsNullOrEmpty(LEINumber))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, so it is written whenever the LEIDtls
                        /// block is written, even when null.
                        /// </summary>
                        public string ValidUptoDate { get; set; }
                    }
                }
            }
        }
    }
}
