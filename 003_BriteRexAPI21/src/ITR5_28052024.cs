/*
 * Models the JSON document for an ITR-5 return as nested classes that mirror its objects one to
 * one, and controls what Newtonsoft.Json writes for each member. The root holds ITR, which holds
 * ITR5, whose properties each carry one part or schedule; a caller fills this tree and serializes
 * the root. Output is trimmed in two ways: properties marked NullValueHandling.Ignore are left out
 * when null, and ShouldSerialize methods, which Json.NET matches by the name ShouldSerialize plus
 * the property name, drop empty strings and zero numbers. A property with neither is always
 * written, including null or zero.
 */
using System.Collections.Generic;
using Newtonsoft.Json;


namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        /// <summary>
        /// The only member shown on the root, so a serialized root nests every part and schedule
        /// two levels down, under ITR and then ITR5.
        /// </summary>
        public ITRJson ITR { get; set; }

    public partial class ITRJson
    {

        /// <summary>
        /// Wraps the form body. It has no ignore attribute, so if it is left null the output holds
        /// ITR5 as null rather than leaving the key out (under default serializer settings).
        /// </summary>
        public ITR5Json ITR5 { get; set; }

        public partial class ITR5Json
        {
            /// <summary>
            /// CreationInfo through PARTA_OI carry no ignore attribute. Each is written as a key
            /// even when the caller leaves it null, so the basic parts of the return always appear
            /// in the output.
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
            /// From here on, schedules marked NullValueHandling.Ignore are optional. Leaving one
            /// null removes its key entirely, which is how the return includes only the schedules
            /// that apply.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PARTA_QDJson PARTA_QD { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleHPJson ScheduleHP { get; set; }

            /// <summary>
            /// CorpScheduleBP through ScheduleCG have no ignore attribute. Unlike the optional
            /// schedules around them, each of these keys is emitted even when its value is null.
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

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVDAJson ScheduleVDA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOSJson ScheduleOS { get; set; }

            /// <summary>
            /// The three loss schedules also lack the attribute, so they are written as null rather
            /// than omitted when unset.
            /// </summary>
            public ScheduleCYLAJson ScheduleCYLA { get; set; }

            public ScheduleBFLAJson ScheduleBFLA { get; set; }

            public ScheduleCFLJson ScheduleCFL { get; set; }

           


            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
            public Schedule80GGCJson Schedule80GGC { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule80IACJSon Schedule80IAC { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule80LAJson Schedule80LA { get; set; }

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
            /// ScheduleVIA is the one schedule in this block of deduction schedules without
            /// NullValueHandling.Ignore. It is therefore emitted as a key even when no deductions
            /// object has been set.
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
            public Schedule115TDJson Schedule115TD { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFSIJson ScheduleFSI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTR1Json ScheduleTR1 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFAJson ScheduleFA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleGSTJson ScheduleGST { get; set; }


            /// <summary>
            /// The JSON key contains a hyphen, which a C# identifier cannot hold. The attribute
            /// maps the underscore name to "PartB-TI" in both directions; every other property here
            /// uses its C# name as the key.
            /// </summary>
            [JsonProperty("PartB-TI")]
            public PartB_TIJson PartB_TI { get; set; }

            /// <summary>
            /// Not renamed, so the key is written as PartB_TTI with an underscore, and it is
            /// written even when null.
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

            /// <summary>
            /// Omitted when null, like the tax-payment schedules just above it.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public VerificationJson Verification { get; set; }

            /// <summary>
            /// None of these strings has a ShouldSerialize method. All six are written on every
            /// serialization, and an unset one appears as null.
            /// </summary>
            public class CreationInfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer gives every new instance a non-null city, so the key is written
                /// with that value unless the caller overwrites it. Assigning null yields a null
                /// value, not an omitted key.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// Every member has an initializer, so creating an instance is enough to fill in the
            /// form's identity block. A caller changes these strings only when the output must
            /// report different values.
            /// </summary>
            public class Form_ITR5Json
            {
                public string FormName { get; set; } = "ITR-5";
                public string Description { get; set; } = "For firms, AOPs and BOIs";
                public string AssessmentYear { get; set; } = "2024";
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }

            public partial class PartA_GEN1Json
            {
                /// <summary>
                /// Both members are written even when null. OrgFirmInfo holds the assessee's
                /// identity and FilingStatus holds the filing choices.
                /// </summary>
                public OrgFirmInfoJson OrgFirmInfo { get; set; }

                public FilingStatusJson FilingStatus { get; set; }

                /// <summary>
                /// Mixes fields that are always written (PAN, Address, DateOFFormOrIncorp,
                /// StatusOrCompanyType) with optional ones that are dropped when empty.
                /// </summary>
                public class OrgFirmInfoJson
                {
                    public AssesseeNameJson AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public string LLPINissuedByMCA { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing LLPINissuedByMCA. Both null and "" return
                    /// false, so the key is left out. A string holding only spaces is not empty and
                    /// is still written.
                    /// </summary>
                    public bool ShouldSerializeLLPINissuedByMCA()
                    {
                        if (string.IsNullOrEmpty(this.LLPINissuedByMCA)) return false;
                        return true;
                    }
                    public AddressJson Address { get; set; }
                    /// <summary>
                    /// No ShouldSerialize method, so the formation date is written even when null
                    /// or empty. The commencement date below is dropped in those cases.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (string.IsNullOrEmpty(this.DateofBusCommencement)) return false; return true;
                    }
                    /// <summary>
                    /// Always written. SubStatus, just below, is the optional companion that is
                    /// dropped when empty.
                    /// </summary>
                    public string StatusOrCompanyType { get; set; }
                    public string SubStatus { get; set; }
                    public bool ShouldSerializeSubStatus()
                    {
                        if (string.IsNullOrEmpty(this.SubStatus)) return false; return true;
                    }

                    /// <summary>
                    /// SurNameOrOrgName is always written. OrgOldName appears only when it holds
                    /// text, so a missing former name is absent rather than an empty string.
                    /// </summary>
                    public class AssesseeNameJson
                    {
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (string.IsNullOrEmpty(this.OrgOldName)) return false; return true;
                        }
                    }

                    /// <summary>
                    /// Serialization rules in this class vary by field. Some text fields depend on
                    /// Shared.IsValidText, some on an emptiness check, and some are always written.
                    /// Numeric fields whose default is 0 are dropped at zero, except the primary
                    /// mobile fields.
                    /// </summary>
                    public class AddressJson
                    {
                        public string ResidenceNo { get; set; }
                        public bool ShouldSerializeResidenceNo()
                        {
                            // The decision rests wholly on Shared.IsValidText, so whatever that
                            // helper returns for null or empty input decides whether ResidenceNo
                            // is written.
                            if (Shared.IsValidText(this.ResidenceNo)) return true;
                            return false;

                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // Null or empty is rejected here before Shared.IsValidText is called,
                            // so the helper only ever sees a non-empty ResidenceName.
                            if (string.IsNullOrEmpty(this.ResidenceName)) return false;
                            if (Shared.IsValidText(this.ResidenceName)) return true;
                           
                                return false;
                            
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            // Same two-step test as ResidenceName: an empty check first, then
                            // Shared.IsValidText on non-empty text.
                            if (string.IsNullOrEmpty(this.RoadOrStreet)) return false;
                            if(Shared.IsValidText(this.RoadOrStreet)) return true;

                                return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Like ResidenceNo, with no empty check first, so Shared.IsValidText
                            // alone decides.
                            if (Shared.IsValidText(this.LocalityOrArea)) return true;
                            return false;
                        }
                        /// <summary>
                        /// City, state and country codes have no ShouldSerialize method and are
                        /// always written, null included.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// An int defaults to 0, and ShouldSerializePinCode drops 0. An address
                        /// left without a pin code therefore omits the key instead of writing 0.
                        /// Any non-zero value, including a negative one, is written.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (this.PinCode == 0) return false; return true;
                        }
                        /// <summary>
                        /// Dropped when null or empty. This lets an address carry PinCode, ZipCode,
                        /// both or neither, depending on which one the caller sets.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(this.ZipCode)) return false; return true;
                        }
                        /// <summary>
                        /// The whole Phone object is omitted when null. When it is present, both of
                        /// its numbers are written.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        /// <summary>
                        /// Neither primary mobile field has a zero check, so an unset country code
                        /// or number is written as 0. The secondary pair below is dropped instead.
                        /// </summary>
                        public long CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public long CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary country code and number are each checked on their own.
                        /// With MobileNoSec set and CountryCodeMobileNoSec left at 0, only
                        /// MobileNoSec appears in the output.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (this.CountryCodeMobileNoSec == 0) return false; return true;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (this.MobileNoSec == 0) return false; return true;
                        }
                        /// <summary>
                        /// The primary email is always written. The secondary address is dropped
                        /// when null or empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(this.EmailAddressSecondary)) return false; return true;
                        }

                        #region Phone
                        /// <summary>
                        /// Holds no ShouldSerialize methods, so STDcode and PhoneNo are always
                        /// written together, with 0 for any unset part.
                        /// </summary>
                        public class PhoneJson
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                        #endregion
                    }
                }

                public partial class FilingStatusJson
                {
                    /// <summary>
                    /// Always written. Most of the other members of this class are optional and
                    /// follow one of two patterns: strings are dropped when null or empty, and
                    /// numbers are dropped when 0.
                    /// </summary>
                    public ReturnFileSecJson ReturnFileSec { get; set; }
                    public string BusinessTrustFlag { get; set; }
                    /// <summary>
                    /// Each flag string from here down has its own ShouldSerialize method. Only the
                    /// flags a caller sets appear in the output, and an unset flag never shows up
                    /// as "".
                    /// </summary>
                    public bool ShouldSerializeBusinessTrustFlag()
                    {
                        if (string.IsNullOrEmpty(this.BusinessTrustFlag)) return false; return true;
                    }
                    public string InvstmntFundRefrdSec115UB { get; set; }
                    public bool ShouldSerializeInvstmntFundRefrdSec115UB()
                    {
                        if (string.IsNullOrEmpty(this.InvstmntFundRefrdSec115UB)) return false; return true;
                    }
                    /// <summary>
                    /// A long defaults to 0, so ShouldSerializeReceiptNo omits the receipt number
                    /// unless the caller stores a non-zero value. The same holds for the two Form10
                    /// acknowledgement numbers below.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (this.ReceiptNo == 0) return false; return true;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(this.OrigRetFiledDate)) return false; return true;
                    }
                    public string ResidentialStatus { get; set; }
                    public bool ShouldSerializeResidentialStatus()
                    {
                        if (string.IsNullOrEmpty(this.ResidentialStatus)) return false; return true;
                    }
                    public string ForeignExchangeFlag { get; set; }
                    public bool ShouldSerializeForeignExchangeFlag()
                    {
                        if (string.IsNullOrEmpty(this.ForeignExchangeFlag)) return false; return true;
                    }
                    public string StartUpDPIITFlag { get; set; }
                    public bool ShouldSerializeStartUpDPIITFlag()
                    {
                        if (string.IsNullOrEmpty(this.StartUpDPIITFlag)) return false; return true;
                    }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (string.IsNullOrEmpty(this.RecgnNumAllottedByDPIIT)) return false; return true;
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (string.IsNullOrEmpty(this.InterMinisterialCertFlag)) return false; return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (string.IsNullOrEmpty(this.CertificationNumber)) return false; return true;
                    }
                    public string ifMSME { get; set; }
                    public bool ShouldSerializeifMSME()
                    {
                        if (string.IsNullOrEmpty(this.ifMSME)) return false; return true;
                    }
                    public string RegNumMSMEDAct2006 { get; set; }
                    public bool ShouldSerializeRegNumMSMEDAct2006()
                    {
                        if (string.IsNullOrEmpty(this.RegNumMSMEDAct2006)) return false; return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (string.IsNullOrEmpty(this.NRI_PE)) return false; return true;
                    }
                    public string FiiFpiFlag { get; set; }
                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        if (string.IsNullOrEmpty(this.FiiFpiFlag)) return false; return true;
                    }
                    public string NriSEPinIndia { get; set; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        if (string.IsNullOrEmpty(this.NriSEPinIndia)) return false; return true;
                    }
                    /// <summary>
                    /// Both counts are dropped at 0. A real count of zero cannot be emitted through
                    /// this class, so 0 and "not applicable" look the same in the output.
                    /// </summary>
                    public long AggrPaymentTransac { get; set; }
                    public bool ShouldSerializeAggrPaymentTransac()
                    {
                        if (this.AggrPaymentTransac == 0) return false; return true;
                    }
                    public long NumberOfUsers { get; set; }
                    public bool ShouldSerializeNumberOfUsers()
                    {
                        if (this.NumberOfUsers == 0) return false; return true;
                    }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(this.SebiRegnNo)) return false; return true;
                    }
                    /// <summary>
                    /// AsseseeRepFlg has no ShouldSerialize method and is always written.
                    /// AssesseeRep is omitted only when null. Nothing here links the two, so the
                    /// flag and the object must be set to agree by the caller.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// The flag is dropped when empty and PartnerInFirm is dropped when null. These
                    /// are two independent tests, so either one can appear without the other.
                    /// </summary>
                    public string PartnerInFirmFlg { get; set; }
                    public bool ShouldSerializePartnerInFirmFlg()
                    {
                        if (string.IsNullOrEmpty(this.PartnerInFirmFlg)) return false; return true;
                    }
                    /// <summary>
                    /// Always written, unlike PartnerInFirmFlg. The detail object below is dropped
                    /// when null.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartnerInFirmJson PartnerInFirm { get; set; }
                    public string OptOutNewTaxRegime { get; set; }
                    public bool ShouldSerializeOptOutNewTaxRegime()
                    {
                        if (string.IsNullOrEmpty(this.OptOutNewTaxRegime)) return false; return true;
                    }
                    public string Form10IEADate { get; set; }
                    public bool ShouldSerializeForm10IEADate()
                    {
                        if (string.IsNullOrEmpty(this.Form10IEADate)) return false; return true;
                    }
                    public long Form10IEAAckNo { get; set; }
                    public bool ShouldSerializeForm10IEAAckNo()
                    {
                        if (this.Form10IEAAckNo == 0) return false; return true;
                    }
                    public string OptingTaxation115BAE { get; set; }
                    public bool ShouldSerializeOptingTaxation115BAE()
                    {
                        if (string.IsNullOrEmpty(this.OptingTaxation115BAE)) return false; return true;
                    }
                    public string Form10IFADate { get; set; }
                    public bool ShouldSerializeForm10IFADate()
                    {
                        if (string.IsNullOrEmpty(this.Form10IFADate)) return false; return true;
                    }
                    public long Form10IFAAckNo { get; set; }
                    public bool ShouldSerializeForm10IFAAckNo()
                    {
                        if (this.Form10IFAAckNo == 0) return false; return true;
                    }
                    /// <summary>
                    /// Omitted when null. Setting it is the only way the key appears.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJSon LEIDtls { get; set; }
                    public string ItrFilingDueDate { get; set; }
                    public bool ShouldSerializeItrFilingDueDate()
                    {
                        if (string.IsNullOrEmpty(this.ItrFilingDueDate)) return false; return true;
                    }

                    /// <summary>
                    /// IncomeTaxSec is always written. Every other member is optional: strings are
                    /// dropped when empty and numbers when 0.
                    /// </summary>
                    public class ReturnFileSecJson
                    {
                        /// <summary>
                        /// Always written, so an unset section is emitted as 0 rather than left
                        /// out.
                        /// </summary>
                        public long IncomeTaxSec { get; set; }
                        public string NewTaxRegime { get; set; }
                        public bool ShouldSerializeNewTaxRegime()
                        {
                            if (string.IsNullOrEmpty(this.NewTaxRegime)) return false; return true;
                        }
                        /// <summary>
                        /// An int, so the default 0 is dropped. Only a non-zero choice is written.
                        /// </summary>
                        public int OptingNewTaxRegime { get; set; }
                        public bool ShouldSerializeOptingNewTaxRegime()
                        {
                            if (this.OptingNewTaxRegime == 0) return false; return true;
                        }
                        public string Section115BADAY { get; set; }
                        public bool ShouldSerializeSection115BADAY()
                        {
                            if (string.IsNullOrEmpty(this.Section115BADAY)) return false; return true;
                        }
                        public string Form10IFDate { get; set; }
                        public bool ShouldSerializeForm10IFDate()
                        {
                            if (string.IsNullOrEmpty(this.Form10IFDate)) return false; return true;
                        }
                        public long Form10IFAckNo { get; set; }
                        public bool ShouldSerializeForm10IFAckNo()
                        {
                            if (this.Form10IFAckNo == 0) return false; return true;
                        }
                        public string NoticeNo { get; set; }
                        public bool ShouldSerializeNoticeNo()
                        {
                            if (string.IsNullOrEmpty(this.NoticeNo)) return false; return true;
                        }
                        public string NoticeDate { get; set; }
                        public bool ShouldSerializeNoticeDate()
                        {
                            if (string.IsNullOrEmpty(this.NoticeDate)) return false; return true;
                        }
                    }

                    /// <summary>
                    /// Name, capacity, address and PAN are always written, even when null. Only
                    /// RepAadhaar is dropped when null or empty.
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
                            if (string.IsNullOrEmpty(this.RepAadhaar)) return false; return true;
                        }
                    }

                    public class PartnerInFirmJson
                    {
                        /// <summary>
                        /// No attribute is applied, so a null list is written as null and an empty
                        /// list as []. Each entry always writes both NameOfFirm and PAN.
                        /// </summary>
                        public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }

                        public class PartnerInFirmDtlsJson
                        {
                            public string NameOfFirm { get; set; }
                            public string PAN { get; set; }
                        }
                    }

                    public partial class HeldUnlistedEqShrPrYrJson
                    {
                        /// <summary>
                        /// Written as null when unset and as [] when empty. Each entry applies its
                        /// own per-field rules below.
                        /// </summary>
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        public partial class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            /// <summary>
                            /// The name, type and PAN of each holding are each dropped
                            /// independently when null or empty.
                            /// </summary>
                            public string NameOfCompany { get; set; }
                            public bool ShouldSerializeNameOfCompany()
                            {
                                if (string.IsNullOrEmpty(this.NameOfCompany)) return false; return true;
                            }
                            public string CompanyType { get; set; }
                            public bool ShouldSerializeCompanyType()
                            {
                                if (string.IsNullOrEmpty(this.CompanyType)) return false; return true;
                            }
                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(this.PAN)) return false; return true;
                            }
                            /// <summary>
                            /// The opening share count and cost have no checks, so both are written
                            /// even at 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public long OpngBalCostOfAcquisition { get; set; }
                            /// <summary>
                            /// Dropped at 0. A row with no shares acquired during the year leaves
                            /// this key out, while its opening balance is still written.
                            /// </summary>
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                            {
                                if (this.ShrAcqDurYrNumberOfShares == 0) return false; return true;
                            }
                            /// <summary>
                            /// Dropped when null or empty, so a row without an acquisition date
                            /// omits this key.
                            /// </summary>
                            public string DateOfSubscrPurchase { get; set; }
                            public bool ShouldSerializeDateOfSubscrPurchase()
                            {
                                if (string.IsNullOrEmpty(this.DateOfSubscrPurchase)) return false; return true;
                            }
                        }
                    }
                }
            }
        }

    }
    }
    
}
