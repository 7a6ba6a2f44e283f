/*
 * Defines the object graph that Json.NET writes and reads for a return payload whose header
 * defaults name the form "ITR-5". The root holds ITR, which holds ITR5, whose properties are the
 * form's sections; each section is a nested type that goes down to strings, numbers and lists.
 * Output is trimmed in two ways. Properties marked NullValueHandling.Ignore are left out when
 * null. Public ShouldSerializeX methods, which Json.NET finds by name before writing property X,
 * leave out empty strings and zero numbers. Nothing here does I/O or arithmetic: callers fill the
 * graph and hand it to a Json.NET serializer.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
namespace BriteRex.API21
{
    #region JsonClasses
    #region ITR5JSON
    public partial class ITR5_22MainJson
    {
        /// <summary>
        /// This is the single root property, so the serialized object has one key, ITR, that wraps
        /// everything else. Under default serializer settings, a null here is written as a null
        /// value rather than being dropped.
        /// </summary>
        public ITRJson ITR { get; set; }
        #region AllClasses
        public partial class ITRJson
        {
            /// <summary>
            /// This is the second wrapping level: the ITR object carries one key, ITR5, whose value
            /// holds every form section declared below.
            /// </summary>
            public ITR5Json ITR5 { get; set; }
            public partial class ITR5Json
            {
                /// <summary>
                /// Section properties without a JsonProperty attribute, like this one, are written
                /// even when null under default settings. An unset section therefore appears in the
                /// output as a null value instead of disappearing.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }
                public Form_ITR5Json Form_ITR5 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public PartA_GEN2Json PartA_GEN2 { get; set; }
                public PARTA_BSJson PARTA_BS { get; set; }
                public ManufacturingAccountJson ManufacturingAccount { get; set; }
                public TradingAccountJson TradingAccount { get; set; }
                public PARTA_PLJson PARTA_PL { get; set; }
                public PARTA_OIJSon PARTA_OI { get; set; }
                /// <summary>
                /// Sections marked NullValueHandling.Ignore are optional. Leaving the property null
                /// removes its key from the output. When reading, a JSON null for the key is
                /// skipped, so the property stays null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                /// <summary>
                /// CorpScheduleBP through ScheduleCFL carry no attribute, so under default settings
                /// their keys are present whether set or not. The Ignore-marked schedules around
                /// them can vanish.
                /// </summary>
                public CorpScheduleBPJson CorpScheduleBP { get; set; }
                public ScheduleDPMJson ScheduleDPM { get; set; }
                public ScheduleDOAJson ScheduleDOA { get; set; }
                public ScheduleDEPJson ScheduleDEP { get; set; }
                public ScheduleDCGJson ScheduleDCG { get; set; }
                public ScheduleESRJson ScheduleESR { get; set; }
                public ScheduleCGJson ScheduleCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }
                public ScheduleOSJson ScheduleOS { get; set; }
                public ScheduleCYLAJson ScheduleCYLA { get; set; }
                public ScheduleBFLAJson ScheduleBFLA { get; set; }
                public ScheduleCFLJson ScheduleCFL { get; set; }
                public ITRScheduleUDJson ITRScheduleUD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJson Schedule10AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJson Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJson Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJson Schedule80_IC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80PJson Schedule80P { get; set; }
                /// <summary>
                /// ScheduleVIA sits among Ignore-marked schedules but has no attribute of its own,
                /// so its key is written even when the property is null.
                /// </summary>
                public ScheduleVIAJson ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJson ScheduleAMT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJson ScheduleAMTC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJson ScheduleIF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJson ScheduleEI { get; set; }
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
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The key on the wire contains a hyphen, which a C# identifier cannot hold. The
                /// attribute maps "PartB-TI" to this underscore-named property for both reading and
                /// writing. Renaming the property leaves the key unchanged; editing the attribute
                /// string changes it. No null rule is set, so a null here is still written.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// PartB_TTI has no attribute, so its key keeps the underscore exactly as spelled
                /// here, unlike the hyphenated PartB-TI key above.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification { get; set; }
                /// <summary>
                /// Holds metadata strings about how the payload was produced. Only IntermediaryCity
                /// has an initializer, so a freshly built instance writes the other five as null
                /// under default settings.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo { get; set; }
                    public string SWCreatedBy { get; set; }
                    public string JSONCreatedBy { get; set; }
                    public string JSONCreationDate { get; set; }
                    public string Digest { get; set; }
                    /// <summary>
                    /// The initializer runs on construction, so this value is written unless
                    /// something overwrites it. When reading, a JSON value replaces it, and an
                    /// absent key leaves the default in place.
                    /// </summary>
                    public string IntermediaryCity { get; set; } = "Delhi";
                }
                /// <summary>
                /// Every property here has an initializer, so a newly constructed instance
                /// serializes a complete header with no further assignment. Pointing the output at
                /// another form or schema level means editing these strings.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName { get; set; } = "ITR-5";
                    public string Description { get; set; } = "For firms, AOPs and BOIs";
                    public string AssessmentYear { get; set; } = "2021";
                    public string SchemaVer { get; set; } = "Ver1.0";
                    public string FormVer { get; set; } = "Ver1.0";
                }
                /// <summary>
                /// Groups the filer's identity (OrgFirmInfo) with the filing flags (FilingStatus).
                /// Neither property has a null rule, so both keys are written even when unset.
                /// </summary>
                public class PartA_GEN1Json
                {
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }
                    public FilingStatusJson FilingStatus { get; set; }
                    public class OrgFirmInfoJson
                    {
                        public AssesseeNameJson AssesseeName { get; set; }
                        public string PAN { get; set; }
                        public string LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// Json.NET looks for a public bool method named ShouldSerialize plus the
                        /// property name, and skips LLPINissuedByMCA when it returns false. A null
                        /// or empty string is therefore dropped rather than written as null or "".
                        /// If the property is renamed and the method is not, the check silently
                        /// stops applying.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            if (String.IsNullOrEmpty(LLPINissuedByMCA))
                            {
                                return false;
                            }
                            return true;
                        }
                        public AddressJson Address { get; set; }
                        public string DateOFFormOrIncorp { get; set; }
                        public string DateofBusCommencement { get; set; }
                        /// <summary>
                        /// Follows the same convention: an empty commencement date is omitted.
                        /// DateOFFormOrIncorp above has no such method and is written even when
                        /// null or empty.
                        /// </summary>
                        public bool ShouldSerializeDateofBusCommencement()
                        {
                            if (String.IsNullOrEmpty(DateofBusCommencement))
                            {
                                return false;
                            }
                            return true;
                        }
                        /// <summary>
                        /// StatusOrCompanyType has no ShouldSerialize method and is always written.
                        /// SubStatus below is dropped when empty.
                        /// </summary>
                        public string StatusOrCompanyType { get; set; }
                        public string SubStatus { get; set; }
                        public bool ShouldSerializeSubStatus()
                        {
                            if (String.IsNullOrEmpty(SubStatus))
                            {
                                return false;
                            }
                            return true;
                        }
                        /// <summary>
                        /// SurNameOrOrgName is always written; OrgOldName is written only when it
                        /// holds a non-empty string.
                        /// </summary>
                        public class AssesseeNameJson
                        {
                            public string SurNameOrOrgName { get; set; }
                            public string OrgOldName { get; set; }
                            public bool ShouldSerializeOrgOldName()
                            {
                                if (String.IsNullOrEmpty(OrgOldName))
                                {
                                    return false;
                                }
                                return true;
                            }
                        }
                        /// <summary>
                        /// Address fields mix three inclusion rules: strings checked only for
                        /// emptiness, strings passed to Shared.IsValidText, and numbers omitted
                        /// when zero. Fields with no ShouldSerialize method, such as
                        /// CityOrTownOrDistrict, StateCode, CountryCode and EmailAddress, are
                        /// written unconditionally.
                        /// </summary>
                        public class AddressJson
                        {
                            public string ResidenceNo { get; set; }
                            /// <summary>
                            /// There is no empty check before the call, unlike ResidenceName below.
                            /// Whether a null or "" ResidenceNo is written depends entirely on what
                            /// Shared.IsValidText returns for that input.
                            /// </summary>
                            public bool ShouldSerializeResidenceNo()
                            {
                                if (Shared.IsValidText(ResidenceNo))
                                {
                                    return true;
                                }
                                return false;
                            }
                            public string ResidenceName { get; set; }
                            /// <summary>
                            /// The empty check runs first, so null or "" is dropped without calling
                            /// Shared.IsValidText. Any other value is written only if IsValidText
                            /// returns true for it.
                            /// </summary>
                            public bool ShouldSerializeResidenceName()
                            {
                                if (String.IsNullOrEmpty(ResidenceName))
                                {
                                    return false;
                                }
                                if (Shared.IsValidText(ResidenceName))
                                {
                                    return true;
                                }
                                return false;
                            }
                            public string RoadOrStreet { get; set; }
                            /// <summary>
                            /// Applies the same rule as ResidenceName, written with else branches.
                            /// Null or "" gives false; otherwise IsValidText decides.
                            /// </summary>
                            public bool ShouldSerializeRoadOrStreet()
                            {
                                if (String.IsNullOrEmpty(RoadOrStreet))
                                {
                                    return false;
                                }
                                else if (Shared.IsValidText(RoadOrStreet))
                                {
                                    return true;
                                }
                                else return false;
                            }
                            public string LocalityOrArea { get; set; }
                            /// <summary>
                            /// LocalityOrArea follows the ResidenceNo shape: IsValidText alone
                            /// decides, with no empty check ahead of it.
                            /// </summary>
                            public bool ShouldSerializeLocalityOrArea()
                            {
                                if (Shared.IsValidText(LocalityOrArea))
                                {
                                    return true;
                                }
                                return false;
                            }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// An Int32 cannot be null, so 0 stands for "not given" and
                            /// ShouldSerializePinCode drops it. For example, PinCode 0 with ZipCode
                            /// "12345" writes only ZipCode. PinCode 123456 with ZipCode null writes
                            /// only PinCode.
                            /// </summary>
                            public Int32 PinCode { get; set; }
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0)
                                {
                                    return true;
                                }
                                return false;
                            }
                            public string ZipCode { get; set; }
                            public bool ShouldSerializeZipCode()
                            {
                                if (String.IsNullOrEmpty(ZipCode))
                                {
                                    return false;
                                }
                                return true;
                            }
                            /// <summary>
                            /// When Phone is null, the whole Phone key is left out. When it is
                            /// present, both STDcode and PhoneNo are written, zeros included,
                            /// because PhoneJson has no ShouldSerialize methods.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }
                            public class PhoneJson
                            {
                                public long STDcode { get; set; }
                                public long PhoneNo { get; set; }
                            }
                            /// <summary>
                            /// CountryCodeMobile and MobileNo have no ShouldSerialize method, so an
                            /// unassigned value is written as 0. The secondary number fields below
                            /// are omitted when zero.
                            /// </summary>
                            public long CountryCodeMobile { get; set; }
                            public long MobileNo { get; set; }
                            public long CountryCodeMobileNoSec { get; set; }
                            public bool ShouldSerializeCountryCodeMobileNoSec()
                            {
                                if (CountryCodeMobileNoSec != 0)
                                {
                                    return true;
                                }
                                return false;
                            }
                            public long MobileNoSec { get; set; }
                            public bool ShouldSerializeMobileNoSec()
                            {
                                if (MobileNoSec != 0)
                                {
                                    return true;
                                }
                                return false;
                            }
                            public string EmailAddress { get; set; }
                            /// <summary>
                            /// EmailAddress above is always written. EmailAddressSecondary is
                            /// written only when non-empty.
                            /// </summary>
                            public string EmailAddressSecondary { get; set; }
                            public bool ShouldSerializeEmailAddressSecondary()
                            {
                                if (String.IsNullOrEmpty(EmailAddressSecondary))
                                {
                                    return false;
                                }
                                return true;
                            }
                        }
                    }
                    /// <summary>
                    /// Holds filing flags and references. The numeric fields treat 0 as absent, and
                    /// the nested detail objects AssesseeRep, HeldUnlistedEqShrPrYr and
                    /// PartnerInFirm are dropped when null. Plain string flags such as
                    /// BusinessTrustFlag, ResidentialStatus and FiiFpiFlag have no rule and are
                    /// always written.
                    /// </summary>
                    public class FilingStatusJson
                    {
                        public ReturnFileSecJson ReturnFileSec { get; set; }
                        public string BusinessTrustFlag { get; set; }
                        public string InvstmntFundRefrdSec115UB { get; set; }
                        /// <summary>
                        /// A long cannot be null, so a ReceiptNo of 0 means none and the key is
                        /// omitted. AggrPaymentTransac and NumberOfUsers below use the same zero
                        /// test.
                        /// </summary>
                        public long ReceiptNo { get; set; }
                        public bool ShouldSerializeReceiptNo()
                        {
                            if (ReceiptNo == 0)
                            {
                                return false;
                            }
                            return true;
                        }
                        public string OrigRetFiledDate { get; set; }
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            if (String.IsNullOrEmpty(OrigRetFiledDate))
                            {
                                return false;
                            }
                            return true;
                        }
                        public string ResidentialStatus { get; set; }
                        public string ForeignExchangeFlag { get; set; }
                        public string StartUpDPIITFlag { get; set; }
                        /// <summary>
                        /// These reference strings are omitted when empty. The flag strings they
                        /// sit beside, StartUpDPIITFlag and InterMinisterialCertFlag, are always
                        /// written.
                        /// </summary>
                        public string RecgnNumAllottedByDPIIT { get; set; }
                        public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                        {
                            if (String.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                            {
                                return false;
                            }
                            return true;
                        }
                        public string InterMinisterialCertFlag { get; set; }
                        public string CertificationNumber { get; set; }
                        public bool ShouldSerializeCertificationNumber()
                        {
                            if (String.IsNullOrEmpty(CertificationNumber))
                            {
                                return false;
                            }
                            return true;
                        }
                        public string NRI_PE { get; set; }
                        public bool ShouldSerializeNRI_PE()
                        {
                            if (String.IsNullOrEmpty(NRI_PE))
                            {
                                return false;
                            }
                            return true;
                        }
                        public string FiiFpiFlag { get; set; }
                        public string NriSEPinIndia { get; set; }
                        public bool ShouldSerializeNriSEPinIndia()
                        {
                            if (String.IsNullOrEmpty(NriSEPinIndia))
                            {
                                return false;
                            }
                            return true;
                        }
                        public long AggrPaymentTransac { get; set; }
                        public bool ShouldSerializeAggrPaymentTransac()
                        {
                            if (AggrPaymentTransac == 0)
                            {
                                return false;
                            }
                            return true;
                        }
                        public long NumberOfUsers { get; set; }
                        public bool ShouldSerializeNumberOfUsers()
                        {
                            if (NumberOfUsers == 0)
                            {
                                return false;
                            }
                            return true;
                        }
                        public string SebiRegnNo { get; set; }
                        public bool ShouldSerializeSebiRegnNo()
                        {
                            if (String.IsNullOrEmpty(SebiRegnNo))
                            {
                                return false;
                            }
                            return true;
                        }
                        /// <summary>
                        /// The flag string is always written, while the AssesseeRep object it sits
                        /// beside is dropped when null. Nothing in this class checks that the two
                        /// agree, so callers set them together.
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }
                        public class ReturnFileSecJson
                        {
                            /// <summary>
                            /// IncomeTaxSec has no ShouldSerialize method, so it is written even
                            /// when left at 0.
                            /// </summary>
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                if (String.IsNullOrEmpty(NewTaxRegime))
                                {
                                    return false;
                                }
                                return true;
                            }
                            /// <summary>
                            /// An int flag where 0 counts as unset and is omitted. Any non-zero
                            /// value, including a negative one, is written.
                            /// </summary>
                            public int OptingNewTaxRegime { get; set; }
                            public bool ShouldSerializeOptingNewTaxRegime()
                            {
                                if (OptingNewTaxRegime != 0)
                                {
                                    return true;
                                }
                                return false;
                            }
                            public string Form10IFDate { get; set; }
                            public bool ShouldSerializeForm10IFDate()
                            {
                                if (String.IsNullOrEmpty(Form10IFDate))
                                {
                                    return false;
                                }
                                return true;
                            }
                            /// <summary>
                            /// Treated like OptingNewTaxRegime: an acknowledgement number of 0 is
                            /// omitted, and any other value is written.
                            /// </summary>
                            public long Form10IFAckNo { get; set; }
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                if (Form10IFAckNo != 0)
                                {
                                    return true;
                                }
                                return false;
                            }
                            public string NoticeNo { get; set; }
                            public bool ShouldSerializeNoticeNo()
                            {
                                if (String.IsNullOrEmpty(NoticeNo))
                                {
                                    return false;
                                }
                                return true;
                            }
                            public string NoticeDate { get; set; }
                            public bool ShouldSerializeNoticeDate()
                            {
                                if (String.IsNullOrEmpty(NoticeDate))
                                {
                                    return false;
                                }
                                return true;
                            }
                        }
                        /// <summary>
                        /// RepAadhaar is the only optional member; the other four strings are
                        /// written as given, null included, under default settings.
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
                                if (String.IsNullOrEmpty(RepAadhaar))
                                {
                                    return false;
                                }
                                return true;
                            }
                        }
                        /// <summary>
                        /// This property is declared between nested classes, but nested type
                        /// declarations add nothing to the JSON. Json.NET normally writes
                        /// properties in declaration order, so here the order is PartnerInFirmFlg,
                        /// HeldUnlistedEqShrPrYrFlg, HeldUnlistedEqShrPrYr, then PartnerInFirm.
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }
                        /// <summary>
                        /// A wrapper whose only content is the detail list. A null list is written
                        /// as null under default settings, and an empty list is written as [].
                        /// </summary>
                        public class PartnerInFirmJson
                        {
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                            public class PartnerInFirmDtlsJson
                            {
                                public string NameOfFirm { get; set; }
                                public string PAN { get; set; }
                            }
                        }
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }
                        /// <summary>
                        /// Wraps the list of holding rows in the same way PartnerInFirmJson wraps
                        /// its list. An empty list still serializes as [].
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                            /// <summary>
                            /// Represents one holding row. Opening and closing balances have no
                            /// ShouldSerialize method and are always written, zeros included. The
                            /// movement fields between them are omitted at zero. For example, a row
                            /// with 100 opening shares, no acquisition and no transfer writes only
                            /// names, PAN if set, and the opening and closing figures.
                            /// </summary>
                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                public string NameOfCompany { get; set; }
                                public string CompanyType { get; set; }
                                public string PAN { get; set; }
                                public bool ShouldSerializePAN()
                                {
                                    if (String.IsNullOrEmpty(PAN))
                                    {
                                        return false;
                                    }
                                    return true;
                                }
                                public long OpngBalNumberOfShares { get; set; }
                                public long OpngBalCostOfAcquisition { get; set; }
                                public long ShrAcqDurYrNumberOfShares { get; set; }
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if (ShrAcqDurYrNumberOfShares != 0)
                                    {
                                        return true;
                                    }
                                    return false;
                                }
                                public string DateOfSubscrPurchase { get; set; }
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    if (String.IsNullOrEmpty(DateOfSubscrPurchase))
                                    {
                                        return false;
                                    }
                                    return true;
                                }
                                /// <summary>
                                /// Doubles are compared with 0, so both 0.0 and -0.0 drop the key;
                                /// any other value, however small, is written. The same test
                                /// applies to the other price and consideration fields below.
                                /// </summary>
                                public Double FaceValuePerShare { get; set; }
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    if (FaceValuePerShare != 0)
                                    {
                                        return true;
                                    }
                                    return false;
                                }
                                public Double IssuePricePerShare { get; set; }
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (IssuePricePerShare != 0)
                                    {
                                        return true;
                                    }
                                    return false;
                                }
                                public Double PurchasePricePerShare { get; set; }
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (PurchasePricePerShare != 0)
                                    {
                                        return true;
                                    }
                                    return false;
                                }
                                public long ShrTrnfNumberOfShares { get; set; }
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (ShrTrnfNumberOfShares != 0)
                                    {
                                        return true;
                                    }
                                    return false;
                                }
                                public Double ShrTrnfSaleConsideration { get; set; }
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (ShrTrnfSaleConsideration != 0)
                                    {
                                        return true;
                                    }
                                    return false;
                                }
                                public long ClsngBalNumberOfShares { get; set; }
                                /// <summary>
                                /// ClsngBalCostOfAcquisition is a Double while
                                /// OpngBalCostOfAcquisition is a long, so only the closing figure
                                /// can carry a fractional part in the output.
                                /// </summary>
                                public Double ClsngBalCostOfAcquisition { get; set; }
                            }
                        }
                    }
                }
                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// LiableSec44AAflg and IncDclrdUs have no inclusion rule and are always
                    /// written.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }
                    public string IncDclrdUs { get; set; }
                    /// <summary>
                    /// These three amount fields are strings, so emptiness, not zero, decides
                    /// whether they are omitted. A value of "0" is non-empty and is written.
                    /// </summary>
                    public string TotalSalesExcOneCr { get; set; }
                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (String.IsNullOrEmpty(TotalSalesExcOneCr))
                        {
                            return false;
                        }
                        return true;
                    }
                    public string AgrOFAllAmtsRcvd { get; set; }
                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                        {
                            return false;
                        }
                        return true;
                    }
                    public string AgrOFAllPayMade { get; set; }
                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (String.IsNullOrEmpty(AgrOFAllPayMade))
                        {
                            return false;
                        }
                        return true;
                    }
                    /// <summary>
                    /// LiableSec44ABflg and AuditedByAccountantFlg are always written. The
                    /// AuditInfo object below is dropped when null, and nothing here ties it to
                    /// either flag.
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }
                    public string AuditedByAccountantFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }
                    /// <summary>
                    /// Like AuditInfo, AuditDetails92E is kept separate from its flag: the flag
                    /// string is always written, and the object is left out when null.
                    /// </summary>
                    public string LiableSec92Eflg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }
                    public partial class AuditInfoJson
                    {
                        /// <summary>
                        /// The report date is a plain string with no format check here. It is
                        /// written as given, null included, whenever AuditInfo itself is present.
                        /// </summary>
                        public string AuditReportFurnishDate { get; set; }
                    }
                    public class AuditDetails92EJson
                    {
                        public string DateOfAudit { get; set; }
                    }
                    /// <summary>
                    /// AccountAuditFlag has no rule and is always written, regardless of whether
                    /// the audit lists below are set.
                    /// </summary>
                    public string AccountAuditFlag { get; set; }
                    
                    /// <summary>
                    /// A list marked Ignore disappears only when it is null. An empty list still
                    /// serializes as [], so to omit the key the caller leaves the list null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }
                   
                    /// <summary>
                    /// PrevYrMemPartChange is dropped when empty. The PrevYrMemPart object below is
                    /// dropped only when null, and the two are not checked against each other.
                    /// </summary>
                    public string PrevYrMemPartChange { get; set; }
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (String.IsNullOrEmpty(PrevYrMemPartChange))
                        {
                            return false;
                        }
                        return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartJson PrevYrMemPart { get; set; }
                    /// <summary>
                    /// The partner or member list follows the same rule: null removes the key,
                    /// while an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                    /// <summary>
                    /// NatOfBus is the last property declared, so under Json.NET's usual
                    /// declaration order it is the last key written in this section when present.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                }
            }
        }
        #endregion
    }
    
    
    
    #endregion
    #endregion
    

}
