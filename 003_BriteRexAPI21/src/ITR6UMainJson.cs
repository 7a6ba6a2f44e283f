/*
 * Defines the object graph that Newtonsoft.Json writes to, or reads from, one JSON document: a
 * root with an ITR key, which holds ITR6, whose properties are the top-level sections. The classes
 * carry no logic beyond ShouldSerialize methods. Newtonsoft.Json finds these methods by naming
 * convention and uses them to drop a property whose string is null or empty, or whose number is
 * zero. Many properties also carry NullValueHandling.Ignore, so a null value is left out instead
 * of being written as null. Properties with neither rule follow the serializer's own settings. Two
 * attributes rename properties to hyphenated keys, because a C# identifier cannot contain a
 * hyphen.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        /// <summary>
        /// The root object. The path to any section is therefore ITR, then ITR6, then the section
        /// key. Under the default resolver, each JSON key is the property name exactly as written.
        /// </summary>
        public ITRJSon ITR { get; set; }

        public partial class ITRJSon
        {
            /// <summary>
            /// Has no per-property null rule, so if this is left null, the serializer settings
            /// decide whether ITR6 appears as null or is omitted.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }

            /// <summary>
            /// Each property becomes one key directly under ITR6. Properties marked with
            /// NullValueHandling.Ignore are sections that disappear when left null. Unmarked ones,
            /// such as CreationInfo, Form_ITR6, PARTA_PL and Verification, are not dropped by
            /// anything in this class.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// CreationInfo and every property down to PARTA_BSIndAS lack the Ignore attribute.
                /// If any of them is null, the serializer's global null setting decides whether a
                /// null key is written.
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// The attribute maps this property to the key PartB-ATI for both writing and
                /// reading. Renaming the C# property leaves the JSON key unchanged. Removing the
                /// attribute would change the key to PartB_ATI.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// From here on the pattern is mostly the same: a null section is left out entirely
                /// rather than written as null. Assigning an object, even one whose fields are all
                /// empty, brings the key back.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                /// <summary>
                /// PARTA_PL and PARTA_PLIndAS sit between optional account sections but have no
                /// Ignore attribute, so this class does not drop them when they are null.
                /// </summary>
                public PARTA_PLJSon PARTA_PL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingAccountIndASJSon ManufacturingAccountIndAS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingAccountIndASJSon TradingAccountIndAS { get; set; }
                public PARTA_PLIndASJSon PARTA_PLIndAS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_OL PARTA_OL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleHPJSon ScheduleHP { get; set; }
                /// <summary>
                /// CorpScheduleBP stands among optional schedules but has no Ignore attribute. A
                /// null value here therefore follows the serializer settings rather than being
                /// dropped.
                /// </summary>
                public CorpScheduleBPJSon CorpScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDCGJSon ScheduleDCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCGJSon ScheduleCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCFLJson ScheduleCFL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ITRScheduleUDJSon ITRScheduleUD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGAJSon Schedule80GGA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80RAJSon Schedule80RA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSIJSon ScheduleSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleMATJSon ScheduleMAT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleMATCJSon ScheduleMATC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleBBSJSon ScheduleBBS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTPSAJSon ScheduleTPSA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTR1JSon ScheduleTR1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFAJSon ScheduleFA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSHJSon ScheduleSH { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleALJSon ScheduleAL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleGSTJSon ScheduleGST { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFDJSon ScheduleFD { get; set; }
                /// <summary>
                /// Renamed to the hyphenated key PartB-TI in both directions, in the same way as
                /// PartB_ATI above.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// No name attribute here, so under the default resolver the key is written with an
                /// underscore, as PartB_TTI. This differs from the hyphenated keys of its two
                /// renamed neighbours.
                /// </summary>
                public PartB_TTIJSon PartB_TTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleITJSon ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS2JSon ScheduleTDS2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS3JSon ScheduleTDS3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTCSJSon ScheduleTCS { get; set; }
                /// <summary>
                /// Verification has no Ignore attribute, so a null value follows the serializer
                /// settings.
                /// </summary>
                public VerificationJSon Verification { get; set; }
            }

            /// <summary>
            /// None of these strings has a ShouldSerialize method or an Ignore attribute. An empty
            /// string is written as "", and a null follows the serializer's null setting.
            /// </summary>
            public class CreationInfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }

            /// <summary>
            /// Every string here is written as it was set. Nothing in the class formats or
            /// validates the values.
            /// </summary>
            public class Form_ITR6JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }

            /// <summary>
            /// Groups two objects, neither marked Ignore. A null value for either is handled by the
            /// serializer settings, not by this class.
            /// </summary>
            public class PartA_GEN1JSon
            {
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }

                /// <summary>
                /// The JSON key comes from the property name OrgFirmInfo, not from this class name,
                /// so the different capitalisation has no effect on output.
                /// </summary>
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }
                    /// <summary>
                    /// The method below drops this key when the value is null or "". A string made
                    /// only of spaces is kept, because IsNullOrEmpty does not trim. The method must
                    /// stay public and be named ShouldSerialize plus the exact property name.
                    /// Renaming the property alone silently stops the omission.
                    /// </summary>
                    public string CINissuedByMCA { get; set; }
                    // Newtonsoft.Json conditional serialization
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        return !string.IsNullOrEmpty(CINissuedByMCA);
                    }
                    public AddressJSon Address { get; set; }
                    /// <summary>
                    /// DateOFFormOrIncorp has no ShouldSerialize method, so it is written even when
                    /// empty. DateofBusCommencement, just below, is dropped in that case.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    /// <summary>
                    /// Affects only writing. When reading JSON that lacks this key, the property
                    /// simply stays null.
                    /// </summary>
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        return !string.IsNullOrEmpty(DateofBusCommencement);
                    }
                    public string StatusOrCompanyType { get; set; }
                    public string DomesticCompFlg { get; set; }

                    /// <summary>
                    /// Mixes string fields, dropped when null or empty, with numeric fields, where
                    /// zero stands for "absent". Value types cannot be null, so their
                    /// ShouldSerialize methods compare against 0 instead.
                    /// </summary>
                    public class AddressJSon
                    {
                        /// <summary>
                        /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and
                        /// CountryCode have no ShouldSerialize method, so they are written even as
                        /// "".
                        /// </summary>
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            return !string.IsNullOrEmpty(ResidenceName);
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            return !string.IsNullOrEmpty(RoadOrStreet);
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// An int defaults to 0, so an address that never sets PinCode omits the
                        /// key. A genuine value of 0 cannot be written, since it looks the same as
                        /// "unset".
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            return PinCode != 0;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            return !string.IsNullOrEmpty(ZipCode);
                        }
                        /// <summary>
                        /// Ignore drops the whole Phone object when it is null. This is the only
                        /// way to leave it out, because PhoneJSon has no per-field rules.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        /// <summary>
                        /// CountryCodeMobile is an int, while the secondary country code below is a
                        /// long. Each is tested against 0 on its own.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            return CountryCodeMobile != 0;
                        }
                        /// <summary>
                        /// MobileNo has no ShouldSerialize method. Under default settings it is
                        /// written even when it is 0, whereas MobileNoSec is then omitted.
                        /// </summary>
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// Each secondary field has its own test. For example, with MobileNoSec set
                        /// and CountryCodeMobileNoSec left at 0, only MobileNoSec is written.
                        /// </summary>
                        public long CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            return CountryCodeMobileNoSec != 0;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            return MobileNoSec != 0;
                        }
                        /// <summary>
                        /// EmailAddress is always subject to the serializer settings. Only the
                        /// secondary address is dropped when null or "".
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            return !string.IsNullOrEmpty(EmailAddressSecondary);
                        }

                        /// <summary>
                        /// Both numbers are longs without ShouldSerialize methods. Whenever Phone
                        /// is non-null, both keys appear, with 0 for any field that was not set.
                        /// </summary>
                        public class PhoneJSon
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                    }

                    /// <summary>
                    /// SurNameOrOrgName is written as set. OrgOldName is left out when null or "".
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            return !string.IsNullOrEmpty(OrgOldName);
                        }
                    }
                }

                /// <summary>
                /// Most optional fields here are strings suppressed when null or empty, and
                /// ReceiptNo is suppressed when 0. ResidentialStatus, FinancialStmtFlag,
                /// UnderLiquidation, FiiFpiFlag, Sec581AFlag, AsseseeRepFlg and StartUpDPIITFlag
                /// have no such method, so they are written even when empty.
                /// </summary>
                public class FilingStatusJSon
                {
                    /// <summary>
                    /// Nested inside FilingStatusJSon, so code outside must name it through the
                    /// enclosing classes. IncomeTaxSec has no ShouldSerialize method, so an unset
                    /// value is written as 0 under default settings.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec { get; set; }
                    }
                    /// <summary>
                    /// ReturnFileSec has no Ignore attribute. When it is null, the serializer
                    /// settings decide whether a null key is written.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    /// <summary>
                    /// A long where 0 means "not given". A status object that leaves it at 0 writes
                    /// no ReceiptNo key, while any non-zero value is written as a JSON number.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        return ReceiptNo != 0;
                    }
                    /// <summary>
                    /// Dates are carried as plain strings. Whatever text is set is written
                    /// unchanged, with no parsing or format check here.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        return !string.IsNullOrEmpty(OrigRetFiledDate);
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        return !string.IsNullOrEmpty(NoticeDateUnderSec);
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        return !string.IsNullOrEmpty(UniqueNumNoticeUs);
                    }
                    public string ResidentialStatus { get; set; }
                    public string Section115BA { get; set; }
                    public bool ShouldSerializeSection115BA()
                    {
                        return !string.IsNullOrEmpty(Section115BA);
                    }
                    /// <summary>
                    /// GrossReceipt is a string, not a number. It is dropped only when null or "",
                    /// so a value such as "0" is still written.
                    /// </summary>
                    public string GrossReceipt { get; set; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        return !string.IsNullOrEmpty(GrossReceipt);
                    }
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        return !string.IsNullOrEmpty(ResidentSec90);
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        return !string.IsNullOrEmpty(NRI_PE);
                    }
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        return !string.IsNullOrEmpty(RegistratedLaw);
                    }
                    public string FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        return !string.IsNullOrEmpty(IsIfsc);
                    }
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        return !string.IsNullOrEmpty(SebiRegnNo);
                    }
                    public string Sec581AFlag { get; set; }
                    public string AsseseeRepFlg { get; set; }

                    /// <summary>
                    /// Only RepAadhaar is optional within a representative. The other four strings
                    /// are written even when empty.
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
                    /// Left out when null. Nothing in these classes links this object to
                    /// AsseseeRepFlg, so whoever fills the object sets both.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// StartUpDPIITFlag is written even when empty. The recognition number,
                    /// certificate fields and Form 2 fields below are each dropped on their own
                    /// when null or "".
                    /// </summary>
                    public string StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        return !string.IsNullOrEmpty(RecgnNumAllottedByDPIIT);
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        return !string.IsNullOrEmpty(InterMinisterialCertFlag);
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        return !string.IsNullOrEmpty(CertificationNumber);
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        return !string.IsNullOrEmpty(Form2AccordPara5DPIITFlag);
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        return !string.IsNullOrEmpty(DateOfFilingForm2);
                    }
                }
            }

            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// Combines flags written as set, strings dropped when empty, and nested objects
                /// and lists that are dropped when null.
                /// </summary>
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                /// <summary>
                /// TotalSalesExcOneCr, AgrOFAllAmtsRcvd and AgrOFAllPayMade are each left out when
                /// null or "". LiableSec44AAflg and IncDclrdUs above them are not.
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    return !string.IsNullOrEmpty(TotalSalesExcOneCr);
                }
                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    return !string.IsNullOrEmpty(AgrOFAllAmtsRcvd);
                }
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    return !string.IsNullOrEmpty(AgrOFAllPayMade);
                }
                public string LiableSec44ABflg { get; set; }
                public string AuditedByAccountantFlg { get; set; }
                /// <summary>
                /// AuditInfo is dropped when null. The flags around it are written regardless of
                /// whether the object is present.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                public string LiableSec92Eflg { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                /// <summary>
                /// AccountAuditFlag has no ShouldSerialize method, so it appears even when
                /// AuditDetails is omitted.
                /// </summary>
                public string AccountAuditFlag { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
                /// <summary>
                /// HoldingStatus has no Ignore attribute, unlike the lists around it, so a null
                /// value follows the serializer settings.
                /// </summary>
                public HoldingstatusJson HoldingStatus { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ShareHolderInfoJSon> ShareHolderInfo { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OwnershipInfoJSon> OwnershipInfo { get; set; }
                /// <summary>
                /// Same rule as the other lists: null removes the key, while an empty list writes
                /// [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls { get; set; }
                /// <summary>
                /// NatureOfComp and NatOfBus are each dropped only when their own reference is
                /// null. An empty object is written as {}.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }

                /// <summary>
                /// Wraps the business list in an object. The JSON nests as NatOfBus, then
                /// NatureOfBusiness, then an array of entries.
                /// </summary>
                public class NatOfBusJson
                {
                    /// <summary>
                    /// A null list is left out, so NatOfBus can be written as an empty object. An
                    /// empty list still writes [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                    public class NatureOfBusinessJson
                    {
                        /// <summary>
                        /// Code and TradeName1 have no ShouldSerialize methods, so each entry
                        /// writes both keys even when one is empty.
                        /// </summary>
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                    }
                }

                /// <summary>
                /// DateOfAudit is written even as "". The object as a whole disappears only when
                /// AuditDetails92E is null, through the attribute on that property.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                }
            }
        }
    }
}
