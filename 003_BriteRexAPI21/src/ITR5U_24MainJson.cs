/*
 * Holds the object graph that Newtonsoft.Json writes out as an ITR-5 return document and reads
 * back from one. The nesting follows the JSON exactly: the outer class wraps "ITR", that wraps
 * "ITR5", and "ITR5" carries the header blocks, the general-information part and one property per
 * schedule. The callers fill the properties, and the serializer decides key by key what to write.
 * It omits a key when its paired ShouldSerializeX method returns false, which here happens for
 * empty strings and zero numbers, or when a property marked NullValueHandling.Ignore is null.
 * Every other property is written even when it is null or zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {

        /// <summary>
        /// The only property of the outer class, so serialized output always starts with a single
        /// "ITR" key. When this is null, it is written as null, because it has no NullValueHandling
        /// setting.
        /// </summary>
        [JsonProperty("ITR")]
        public ITRJson ITR { get; set; }
        public partial class ITRJson
        {
            /// <summary>
            /// This property sits under "ITR". Everything form-specific hangs off this one node, so
            /// a caller must assign it before any section below can reach the output.
            /// </summary>
            [JsonProperty("ITR5")]
            public ITR5Json ITR5 { get; set; }
            public partial class ITR5Json
            {
                /// <summary>
                /// The creation metadata block. It has no ShouldSerialize method and no
                /// NullValueHandling setting, so when it is left unassigned it is written as a null
                /// value rather than dropped.
                /// </summary>
                [JsonProperty("CreationInfo")]
                public CreationInfoJson CreationInfo { get; set; }
                /// <summary>
                /// None of the string properties in this class has a ShouldSerialize method, so
                /// each one is written even when it is null.
                /// </summary>
                public class CreationInfoJson
                {
                    [JsonProperty("SWVersionNo")]
                    public String SWVersionNo { get; set; }

                    [JsonProperty("SWCreatedBy")]
                    public String SWCreatedBy { get; set; }

                    /// <summary>
                    /// This is the only creation field with a preset value. A new instance carries
                    /// it without any assignment, and because Newtonsoft builds the object before
                    /// it sets the properties, reading JSON that lacks this key also keeps the
                    /// preset value.
                    /// </summary>
                    [JsonProperty("IntermediaryCity")]
                    public String IntermediaryCity { get; set; } = "Delhi";

                    [JsonProperty("JSONCreatedBy")]
                    public String JSONCreatedBy { get; set; }

                    [JsonProperty("JSONCreationDate")]
                    public String JSONCreationDate { get; set; }

                    /// <summary>
                    /// This class only stores the digest string. Nothing in this class computes it,
                    /// so the caller must set it, and it must match whatever content the caller
                    /// hashed. If it is left unset, it is written as null.
                    /// </summary>
                    [JsonProperty("Digest")]
                    public String Digest { get; set; }
                }
                /// <summary>
                /// The form header block. Its values come from the property initializers below, so
                /// callers usually only need `new Form_ITR5Json()`. The property itself still
                /// starts as null and is written as null if it is never assigned.
                /// </summary>
                [JsonProperty("Form_ITR5")]
                public Form_ITR5Json Form_ITR5 { get; set; }

                public class Form_ITR5Json
                {
                    /// <summary>
                    /// The header values below are fixed defaults. A caller can overwrite any of
                    /// them, and the serializer writes whatever is present, including null.
                    /// </summary>
                    [JsonProperty("FormName")]
                    public String FormName { get; set; } = "ITR-5";

                    [JsonProperty("Description")]
                    public String Description { get; set; } = "For firms, AOPs and BOIs";

                    /// <summary>
                    /// The assessment year is stored and written as a JSON string, not a number, so
                    /// a change here must keep the quotes, for example "2024".
                    /// </summary>
                    [JsonProperty("AssessmentYear")]
                    public String AssessmentYear { get; set; } = "2024";

                    [JsonProperty("SchemaVer")]
                    public String SchemaVer { get; set; } = "Ver1.0";

                    [JsonProperty("FormVer")]
                    public String FormVer { get; set; } = "Ver1.0";
                }

                /// <summary>
                /// The general-information part of the return. It groups the organisation details
                /// and the filing status, and it is written as null when unassigned.
                /// </summary>
                [JsonProperty("PartA_GEN1")]
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public partial class PartA_GEN1Json
                {
                    /// <summary>
                    /// The identity and contact block for the assessee organisation.
                    /// </summary>
                    [JsonProperty("OrgFirmInfo")]
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }
                    /// <summary>
                    /// This class mixes fields that are always written (name, PAN, address,
                    /// incorporation date, status) with optional ones. Each optional field is
                    /// paired with a ShouldSerialize method, which Newtonsoft finds by name and
                    /// calls while writing.
                    /// </summary>
                    public class OrgFirmInfoJson
                    {

                        [JsonProperty("AssesseeName")]
                        public AssesseeNameJson AssesseeName { get; set; }
                        public class AssesseeNameJson
                        {
                            [JsonProperty("SurNameOrOrgName")]
                            public String SurNameOrOrgName { get; set; }

                            [JsonProperty("OrgOldName")]
                            public String OrgOldName { get; set; }
                            /// <summary>
                            /// Newtonsoft calls this by its name pattern while writing. With
                            /// OrgOldName null or "", the "OrgOldName" key is left out entirely. A
                            /// string of spaces is not empty, so it is still written.
                            /// </summary>
                            public bool ShouldSerializeOrgOldName()
                            {
                                if (string.IsNullOrEmpty(OrgOldName)) return false;
                                else return true;
                            }
                        }

                        /// <summary>
                        /// The PAN has no ShouldSerialize method, so it is always written. A null
                        /// PAN appears as null in the output.
                        /// </summary>
                        [JsonProperty("PAN")]
                        public String PAN { get; set; }

                        [JsonProperty("LLPINissuedByMCA")]
                        public String LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// The key is dropped when the value is null or "", so organisations
                        /// without this number produce no "LLPINissuedByMCA" key at all.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            if (string.IsNullOrEmpty(LLPINissuedByMCA)) return false;
                            else return true;
                        }

                        [JsonProperty("Address")]
                        public AddressJson Address { get; set; }
                        /// <summary>
                        /// The address block. Some of its text fields are filtered through
                        /// Shared.IsValidText, others only by an empty check, and the city, state
                        /// and country codes are always written.
                        /// </summary>
                        public class AddressJson
                        {
                            [JsonProperty("ResidenceNo")]
                            public String ResidenceNo { get; set; }
                            /// <summary>
                            /// Here the result depends only on Shared.IsValidText, with no null or
                            /// empty check first. Whether a null or empty ResidenceNo is written
                            /// therefore depends entirely on that helper.
                            /// </summary>
                            public bool ShouldSerializeResidenceNo()
                            {
                                if (Shared.IsValidText(ResidenceNo)) return true;
                                else return false;
                            }

                            [JsonProperty("ResidenceName")]
                            public String ResidenceName { get; set; }
                            /// <summary>
                            /// The empty check runs first, so Shared.IsValidText only ever sees a
                            /// non-empty ResidenceName. A null or "" value is dropped without
                            /// calling the helper, and a non-empty value is written only when the
                            /// helper accepts it.
                            /// </summary>
                            public bool ShouldSerializeResidenceName()
                            {
                                if (string.IsNullOrEmpty(ResidenceName)) return false;
                                else if (Shared.IsValidText(ResidenceName)) return true;
                                else return false;
                            }

                            [JsonProperty("RoadOrStreet")]
                            public String RoadOrStreet { get; set; }
                            /// <summary>
                            /// This follows the same two-step rule as ResidenceName: null or "" is
                            /// dropped outright, and any other value is kept only if
                            /// Shared.IsValidText returns true.
                            /// </summary>
                            public bool ShouldSerializeRoadOrStreet()
                            {
                                if (string.IsNullOrEmpty(RoadOrStreet)) return false;
                                else if (Shared.IsValidText(RoadOrStreet)) return true;
                                else return false;
                            }

                            [JsonProperty("LocalityOrArea")]
                            public String LocalityOrArea { get; set; }
                            /// <summary>
                            /// Like ResidenceNo, this leans only on Shared.IsValidText, so null or
                            /// empty handling for LocalityOrArea is whatever that helper returns.
                            /// </summary>
                            public bool ShouldSerializeLocalityOrArea()
                            {
                                if (Shared.IsValidText(LocalityOrArea)) return true;
                                else return false;
                            }
                            /// <summary>
                            /// City, state code and country code have no ShouldSerialize method, so
                            /// all three keys are always present, even when null.
                            /// </summary>
                            [JsonProperty("CityOrTownOrDistrict")]
                            public String CityOrTownOrDistrict { get; set; }

                            [JsonProperty("StateCode")]
                            public String StateCode { get; set; }

                            [JsonProperty("CountryCode")]
                            public String CountryCode { get; set; }

                            /// <summary>
                            /// The PIN code is an int, so "not set" and zero are the same value.
                            /// The ShouldSerialize method below treats 0 as absent.
                            /// </summary>
                            [JsonProperty("PinCode")]
                            public int PinCode { get; set; }
                            /// <summary>
                            /// For example, PinCode = 110001 writes "PinCode": 110001, while the
                            /// default 0 drops the key. Because of this, a real zero can never be
                            /// emitted.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0) return true;
                                else return false;
                            }

                            [JsonProperty("ZipCode")]
                            public String ZipCode { get; set; }
                            /// <summary>
                            /// The key is dropped when ZipCode is null or "". Nothing here ties
                            /// ZipCode to PinCode, so both can be written, or neither.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode)) return false;
                                else return true;
                            }
                            /// <summary>
                            /// With NullValueHandling.Ignore, a null Phone leaves out the whole
                            /// "Phone" object. Once an instance is assigned, both numbers inside it
                            /// are written, even when they are 0.
                            /// </summary>
                            [JsonProperty("Phone", NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }
                            public class PhoneJson
                            {
                                /// <summary>
                                /// STDcode and PhoneNo are 64-bit values with no ShouldSerialize
                                /// method, so an unset field is written as 0 rather than skipped.
                                /// </summary>
                                [JsonProperty("STDcode")]
                                public Int64 STDcode { get; set; }

                                [JsonProperty("PhoneNo")]
                                public Int64 PhoneNo { get; set; }
                            }

                            /// <summary>
                            /// The primary mobile country code and number have no ShouldSerialize
                            /// method, so they are always written, and an unset value appears as 0.
                            /// </summary>
                            [JsonProperty("CountryCodeMobile")]
                            public Int64 CountryCodeMobile { get; set; }

                            [JsonProperty("MobileNo")]
                            public Int64 MobileNo { get; set; }

                            [JsonProperty("CountryCodeMobileNoSec")]
                            public Int64 CountryCodeMobileNoSec { get; set; }
                            /// <summary>
                            /// The secondary country code and the secondary number are each
                            /// filtered on their own. Setting only MobileNoSec writes that key
                            /// without CountryCodeMobileNoSec.
                            /// </summary>
                            public bool ShouldSerializeCountryCodeMobileNoSec()
                            {
                                if (CountryCodeMobileNoSec != 0) return true;
                                else return false;
                            }

                            [JsonProperty("MobileNoSec")]
                            public Int64 MobileNoSec { get; set; }
                            /// <summary>
                            /// MobileNoSec is written only when non-zero. A default instance
                            /// therefore emits no secondary mobile keys at all.
                            /// </summary>
                            public bool ShouldSerializeMobileNoSec()
                            {
                                if (MobileNoSec != 0) return true;
                                else return false;
                            }

                            /// <summary>
                            /// The primary email address is always written, unlike the secondary
                            /// address, which is dropped when null or "".
                            /// </summary>
                            [JsonProperty("EmailAddress")]
                            public String EmailAddress { get; set; }

                            [JsonProperty("EmailAddressSecondary")]
                            public String EmailAddressSecondary { get; set; }
                            public bool ShouldSerializeEmailAddressSecondary()
                            {
                                if (string.IsNullOrEmpty(EmailAddressSecondary)) return false;
                                else return true;
                            }
                        }

                        /// <summary>
                        /// The formation or incorporation date is a plain string with no format
                        /// check and no ShouldSerialize method. Whatever text is stored is written
                        /// as it is, and null is written as null.
                        /// </summary>
                        [JsonProperty("DateOFFormOrIncorp")]
                        public String DateOFFormOrIncorp { get; set; }

                        [JsonProperty("DateofBusCommencement")]
                        public String DateofBusCommencement { get; set; }
                        /// <summary>
                        /// The key is left out when the business-commencement date is null or "".
                        /// </summary>
                        public bool ShouldSerializeDateofBusCommencement()
                        {
                            if (string.IsNullOrEmpty(DateofBusCommencement)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// StatusOrCompanyType is always written. SubStatus, just below, is written
                        /// only when non-empty.
                        /// </summary>
                        [JsonProperty("StatusOrCompanyType")]
                        public String StatusOrCompanyType { get; set; }

                        [JsonProperty("SubStatus")]
                        public String SubStatus { get; set; }
                        public bool ShouldSerializeSubStatus()
                        {
                            if (string.IsNullOrEmpty(SubStatus)) return false;
                            else return true;
                        }
                    }


                    /// <summary>
                    /// The filing-status block. It holds the section under which the return is
                    /// filed, a run of optional flags and numbers, and the nested representative,
                    /// shareholding and partner lists.
                    /// </summary>
                    [JsonProperty("FilingStatus")]
                    public FilingStatusJson FilingStatus { get; set; }

                    public partial class FilingStatusJson
                    {
                        /// <summary>
                        /// This nested object is always written, as null when unassigned, because
                        /// it carries no NullValueHandling setting.
                        /// </summary>
                        [JsonProperty("ReturnFileSec")]
                        public ReturnFileSecJson ReturnFileSec { get; set; }
                        public class ReturnFileSecJson
                        {
                            /// <summary>
                            /// IncomeTaxSec is a number with no ShouldSerialize method, so it is
                            /// written even when it is 0.
                            /// </summary>
                            [JsonProperty("IncomeTaxSec")]
                            public Int64 IncomeTaxSec { get; set; }

                            [JsonProperty("NewTaxRegime")]
                            public String NewTaxRegime { get; set; }
                            /// <summary>
                            /// NewTaxRegime is a string that is dropped when null or "".
                            /// OptingNewTaxRegime, just below, is an int that is dropped when 0.
                            /// The two are filtered independently.
                            /// </summary>
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                if (string.IsNullOrEmpty(NewTaxRegime)) return false;
                                else return true;
                            }

                            [JsonProperty("OptingNewTaxRegime")]
                            public int OptingNewTaxRegime { get; set; }
                            /// <summary>
                            /// A value of 0 is the default, so it means "not chosen" and leaves out
                            /// the key. Any non-zero int, such as 1, is written.
                            /// </summary>
                            public bool ShouldSerializeOptingNewTaxRegime()
                            {
                                if (OptingNewTaxRegime!=0) return true;
                                else return false;
                            }

                            [JsonProperty("Section115BADAY")]
                            public String Section115BADAY { get; set; }
                            /// <summary>
                            /// Section115BADAY is omitted when it is null or empty.
                            /// </summary>
                            public bool ShouldSerializeSection115BADAY()
                            {
                                if (string.IsNullOrEmpty(Section115BADAY)) return false;
                                else return true;
                            }

                            [JsonProperty("Form10IFDate")]
                            public String Form10IFDate { get; set; }
                            /// <summary>
                            /// The Form 10IF date and acknowledgement number are filtered
                            /// separately, so a date with an ack number of 0 writes only the date.
                            /// </summary>
                            public bool ShouldSerializeForm10IFDate()
                            {
                                if (string.IsNullOrEmpty(Form10IFDate)) return false;
                                else return true;
                            }

                            [JsonProperty("Form10IFAckNo")]
                            public Int64 Form10IFAckNo { get; set; }
                            /// <summary>
                            /// An acknowledgement number of 0 counts as absent, so the key appears
                            /// only for non-zero values.
                            /// </summary>
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                if (Form10IFAckNo != 0) return true;
                                else return false;
                            }

                            [JsonProperty("NoticeNo")]
                            public String NoticeNo { get; set; }
                            /// <summary>
                            /// NoticeNo and NoticeDate are each dropped on their own when null or
                            /// "". Nothing requires them to appear together.
                            /// </summary>
                            public bool ShouldSerializeNoticeNo()
                            {
                                if (string.IsNullOrEmpty(NoticeNo)) return false;
                                else return true;
                            }

                            [JsonProperty("NoticeDate")]
                            public String NoticeDate { get; set; }
                            public bool ShouldSerializeNoticeDate()
                            {
                                if (string.IsNullOrEmpty(NoticeDate)) return false;
                                else return true;
                            }
                        }

                        [JsonProperty("BusinessTrustFlag")]
                        public String BusinessTrustFlag { get; set; }
                        /// <summary>
                        /// Like the other string flags in this class, this is written only when it
                        /// is non-empty. A flag left unset simply vanishes from the output.
                        /// </summary>
                        public bool ShouldSerializeBusinessTrustFlag()
                        {
                            if (string.IsNullOrEmpty(BusinessTrustFlag)) return false;
                            else return true;
                        }

                        [JsonProperty("InvstmntFundRefrdSec115UB")]
                        public String InvstmntFundRefrdSec115UB { get; set; }
                        public bool ShouldSerializeInvstmntFundRefrdSec115UB()
                        {
                            if (string.IsNullOrEmpty(InvstmntFundRefrdSec115UB)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// The receipt number is a 64-bit value, so an unset number is 0.
                        /// </summary>
                        [JsonProperty("ReceiptNo")]
                        public Int64 ReceiptNo { get; set; }
                        /// <summary>
                        /// The test is written as "== 0 returns false", but the effect matches the
                        /// other numeric fields: the key is written only for non-zero values.
                        /// </summary>
                        public bool ShouldSerializeReceiptNo()
                        {
                            if (ReceiptNo == 0) return false;
                            else return true;
                        }

                        [JsonProperty("OrigRetFiledDate")]
                        public String OrigRetFiledDate { get; set; }
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            if (string.IsNullOrEmpty(OrigRetFiledDate)) return false;
                            else return true;
                        }

                        [JsonProperty("ResidentialStatus")]
                        public String ResidentialStatus { get; set; }
                        /// <summary>
                        /// ResidentialStatus is optional in this class. A null or "" value removes
                        /// the key.
                        /// </summary>
                        public bool ShouldSerializeResidentialStatus()
                        {
                            if (string.IsNullOrEmpty(ResidentialStatus)) return false;
                            else return true;
                        }

                        [JsonProperty("ForeignExchangeFlag")]
                        public String ForeignExchangeFlag { get; set; }
                        public bool ShouldSerializeForeignExchangeFlag()
                        {
                            if (string.IsNullOrEmpty(ForeignExchangeFlag)) return false;
                            else return true;
                        }

                        [JsonProperty("StartUpDPIITFlag")]
                        public String StartUpDPIITFlag { get; set; }
                        /// <summary>
                        /// The flag and the recognition number below are filtered independently, so
                        /// setting the flag does not force the number to appear.
                        /// </summary>
                        public bool ShouldSerializeStartUpDPIITFlag()
                        {
                            if (string.IsNullOrEmpty(StartUpDPIITFlag)) return false;
                            else return true;
                        }

                        [JsonProperty("RecgnNumAllottedByDPIIT")]
                        public String RecgnNumAllottedByDPIIT { get; set; }
                        public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                        {
                            if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT)) return false;
                            else return true;
                        }

                        [JsonProperty("InterMinisterialCertFlag")]
                        public String InterMinisterialCertFlag { get; set; }
                        /// <summary>
                        /// The certification flag and CertificationNumber follow the same
                        /// independent empty checks.
                        /// </summary>
                        public bool ShouldSerializeInterMinisterialCertFlag()
                        {
                            if (string.IsNullOrEmpty(InterMinisterialCertFlag)) return false;
                            else return true;
                        }

                        [JsonProperty("CertificationNumber")]
                        public String CertificationNumber { get; set; }
                        public bool ShouldSerializeCertificationNumber()
                        {
                            if (string.IsNullOrEmpty(CertificationNumber)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// The property name is used exactly as it appears in the JSON key. Its
                        /// ShouldSerialize method must keep the same spelling, because Newtonsoft
                        /// matches ShouldSerialize plus the property name.
                        /// </summary>
                        [JsonProperty("ifMSME")]
                        public String ifMSME { get; set; }
                        public bool ShouldSerializeifMSME()
                        {
                            if (string.IsNullOrEmpty(ifMSME)) return false;
                            else return true;
                        }

                        [JsonProperty("RegNumMSMEDAct2006")]
                        public String RegNumMSMEDAct2006 { get; set; }
                        public bool ShouldSerializeRegNumMSMEDAct2006()
                        {
                            if (string.IsNullOrEmpty(RegNumMSMEDAct2006)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// NRI_PE, FiiFpiFlag and NriSEPinIndia are each optional strings that are
                        /// dropped when null or "".
                        /// </summary>
                        [JsonProperty("NRI_PE")]
                        public String NRI_PE { get; set; }
                        public bool ShouldSerializeNRI_PE()
                        {
                            if (string.IsNullOrEmpty(NRI_PE)) return false;
                            else return true;
                        }

                        [JsonProperty("FiiFpiFlag")]
                        public String FiiFpiFlag { get; set; }
                        public bool ShouldSerializeFiiFpiFlag()
                        {
                            if (string.IsNullOrEmpty(FiiFpiFlag)) return false;
                            else return true;
                        }

                        [JsonProperty("NriSEPinIndia")]
                        public String NriSEPinIndia { get; set; }
                        public bool ShouldSerializeNriSEPinIndia()
                        {
                            if (string.IsNullOrEmpty(NriSEPinIndia)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// This aggregate amount is a 64-bit value that is omitted when 0.
                        /// </summary>
                        [JsonProperty("AggrPaymentTransac")]
                        public Int64 AggrPaymentTransac { get; set; }
                        /// <summary>
                        /// For example, AggrPaymentTransac = 0 writes no key, while 2500000 writes
                        /// "AggrPaymentTransac": 2500000.
                        /// </summary>
                        public bool ShouldSerializeAggrPaymentTransac()
                        {
                            if (AggrPaymentTransac == 0) return false;
                            else return true;
                        }

                        [JsonProperty("NumberOfUsers")]
                        public Int64 NumberOfUsers { get; set; }
                        /// <summary>
                        /// NumberOfUsers is omitted when 0, in the same way as AggrPaymentTransac.
                        /// </summary>
                        public bool ShouldSerializeNumberOfUsers()
                        {
                            if (NumberOfUsers == 0) return false;
                            else return true;
                        }

                        [JsonProperty("SebiRegnNo")]
                        public String SebiRegnNo { get; set; }
                        /// <summary>
                        /// The SEBI registration number is written only when it is non-empty.
                        /// </summary>
                        public bool ShouldSerializeSebiRegnNo()
                        {
                            if (string.IsNullOrEmpty(SebiRegnNo)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// This flag has no ShouldSerialize method and is always written. It is
                        /// stored separately from AssesseeRep, and nothing here makes one depend on
                        /// the other.
                        /// </summary>
                        [JsonProperty("AsseseeRepFlg")]
                        public String AsseseeRepFlg { get; set; }

                        /// <summary>
                        /// The whole representative object is left out when the property is null.
                        /// Once it is assigned, the name, capacity, address and PAN inside it are
                        /// always written.
                        /// </summary>
                        [JsonProperty("AssesseeRep",NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }
                        public class AssesseeRepJson
                        {
                            [JsonProperty("RepName")]
                            public String RepName { get; set; }

                            [JsonProperty("RepCapacity")]
                            public String RepCapacity { get; set; }

                            [JsonProperty("RepAddress")]
                            public String RepAddress { get; set; }

                            [JsonProperty("RepPAN")]
                            public String RepPAN { get; set; }

                            /// <summary>
                            /// RepAadhaar is the only optional field in the representative object.
                            /// </summary>
                            [JsonProperty("RepAadhaar")]
                            public String RepAadhaar { get; set; }
                            /// <summary>
                            /// The Aadhaar key is dropped when it is null or "". The other four
                            /// representative fields have no such check.
                            /// </summary>
                            public bool ShouldSerializeRepAadhaar()
                            {
                                if (string.IsNullOrEmpty(RepAadhaar)) return false;
                                else return true;
                            }
                        }

                        [JsonProperty("PartnerInFirmFlg")]
                        public String PartnerInFirmFlg { get; set; }
                        /// <summary>
                        /// PartnerInFirmFlg is dropped when empty. The PartnerInFirm list object is
                        /// filtered separately, by null.
                        /// </summary>
                        public bool ShouldSerializePartnerInFirmFlg()
                        {
                            if (string.IsNullOrEmpty(PartnerInFirmFlg)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// The shareholding flag has no ShouldSerialize method, so it is written
                        /// even when null. The details object below is filtered separately.
                        /// </summary>
                        [JsonProperty("HeldUnlistedEqShrPrYrFlg")]
                        public String HeldUnlistedEqShrPrYrFlg { get; set; }

                        /// <summary>
                        /// A null HeldUnlistedEqShrPrYr removes the whole shareholding block.
                        /// </summary>
                        [JsonProperty("HeldUnlistedEqShrPrYr", NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        public partial class HeldUnlistedEqShrPrYrJson
                        {
                            /// <summary>
                            /// This list has no null handling of its own. Once the parent is
                            /// assigned, a null list is written as null and an empty list as [].
                            /// </summary>
                            [JsonProperty("HeldUnlistedEqShrPrYrDtls")]
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                            public partial class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                [JsonProperty("NameOfCompany")]
                                public String NameOfCompany { get; set; }
                                /// <summary>
                                /// NameOfCompany, CompanyType and PAN in each shareholding row are
                                /// each dropped when null or "".
                                /// </summary>
                                public bool ShouldSerializeNameOfCompany()
                                {
                                    if (string.IsNullOrEmpty(NameOfCompany)) return false;
                                    else return true;
                                }

                                [JsonProperty("CompanyType")]
                                public String CompanyType { get; set; }
                                public bool ShouldSerializeCompanyType()
                                {
                                    if (string.IsNullOrEmpty(CompanyType)) return false;
                                    else return true;
                                }

                                [JsonProperty("PAN")]
                                public String PAN { get; set; }
                                public bool ShouldSerializePAN()
                                {
                                    if (string.IsNullOrEmpty(PAN)) return false;
                                    else return true;
                                }

                                /// <summary>
                                /// The opening share count and cost are always written, even when
                                /// 0. A row with only a company name still carries both numbers.
                                /// </summary>
                                [JsonProperty("OpngBalNumberOfShares")]
                                public Int64 OpngBalNumberOfShares { get; set; }

                                [JsonProperty("OpngBalCostOfAcquisition")]
                                public Int64 OpngBalCostOfAcquisition { get; set; }
                            }
                        }

                        /// <summary>
                        /// The partner-in-firm block is dropped when null.
                        /// </summary>
                        [JsonProperty("PartnerInFirm", NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }
                        public class PartnerInFirmJson
                        {
                            /// <summary>
                            /// When the block is assigned, each row in this list always writes
                            /// NameOfFirm and PAN, including null values.
                            /// </summary>
                            [JsonProperty("PartnerInFirmDtls")]
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                            public class PartnerInFirmDtlsJson
                            {
                                [JsonProperty("NameOfFirm")]
                                public String NameOfFirm { get; set; }

                                [JsonProperty("PAN")]
                                public String PAN { get; set; }
                            }
                        }

                        [JsonProperty("OptOutNewTaxRegime")]
                        public String OptOutNewTaxRegime { get; set; }
                        /// <summary>
                        /// String.IsNullOrEmpty here is the same method as string.IsNullOrEmpty
                        /// elsewhere in the file. The casing is only the type alias.
                        /// </summary>
                        public bool ShouldSerializeOptOutNewTaxRegime()
                        {
                            if (String.IsNullOrEmpty(OptOutNewTaxRegime)) return false;
                            else return true;
                        }


                        [JsonProperty("Form10IEADate")]
                        public String Form10IEADate { get; set; }
                        /// <summary>
                        /// The Form 10IEA date and ack number follow the same pattern as Form 10IF:
                        /// they are filtered separately, with "" and 0 treated as absent.
                        /// </summary>
                        public bool ShouldSerializeForm10IEADate()
                        {
                            if (String.IsNullOrEmpty(Form10IEADate)) return false;
                            else return true;
                        }

                        [JsonProperty("Form10IEAAckNo")]
                        public Int64 Form10IEAAckNo { get; set; }
                        /// <summary>
                        /// A zero ack number suppresses the key.
                        /// </summary>
                        public bool ShouldSerializeForm10IEAAckNo()
                        {
                            if (Form10IEAAckNo != 0) return true;
                            else return false;
                        }


                        [JsonProperty("OptingTaxation115BAE")]
                        public String OptingTaxation115BAE { get; set; }
                        /// <summary>
                        /// OptingTaxation115BAE is written only when it is non-empty.
                        /// </summary>
                        public bool ShouldSerializeOptingTaxation115BAE()
                        {
                            if (String.IsNullOrEmpty(OptingTaxation115BAE)) return false;
                            else return true;
                        }


                        [JsonProperty("Form10IFADate")]
                        public String Form10IFADate { get; set; }
                        /// <summary>
                        /// The Form 10IFA date and ack number are checked independently, so either
                        /// one can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeForm10IFADate()
                        {
                            if (String.IsNullOrEmpty(Form10IFADate)) return false;
                            else return true;
                        }

                        [JsonProperty("Form10IFAAckNo")]
                        public Int64 Form10IFAAckNo { get; set; }
                        /// <summary>
                        /// Only a non-zero Form10IFAAckNo is written.
                        /// </summary>
                        public bool ShouldSerializeForm10IFAAckNo()
                        {
                            if (Form10IFAAckNo != 0) return true;
                            else return false;
                        }

                        /// <summary>
                        /// The LEI details are left out entirely when the property is null.
                        /// </summary>
                        [JsonProperty("LEIDtls", NullValueHandling = NullValueHandling.Ignore)]
                        public LEIDtlsJSon LEIDtls { get; set; }



                        /// <summary>
                        /// The due date is a plain string with no ShouldSerialize method. It is
                        /// always written, as null when unset.
                        /// </summary>
                        [JsonProperty("ItrFilingDueDate")]
                        public String ItrFilingDueDate { get; set; }

                    }
                }

                /// <summary>
                /// Sections declared without NullValueHandling, like this one, are written as null
                /// when unassigned. Those marked Ignore disappear from the output instead.
                /// </summary>
                [JsonProperty("PartA_GEN2")]
                public PartA_GEN2Json PartA_GEN2 { get; set; }

                [JsonProperty("PartA_139_8A")]
                public PartA_139_8AJson PartA_139_8A { get; set; }

                /// <summary>
                /// The JSON key uses a hyphen, which a C# identifier cannot contain, so the
                /// property name swaps it for an underscore. The attribute is what maps the two.
                /// </summary>
                [JsonProperty("PartB-ATI", NullValueHandling = NullValueHandling.Ignore)]
                public PartB_ATIJson PartB_ATI { get; set; }

                /// <summary>
                /// The balance sheet section is always written, as null when it is unassigned.
                /// </summary>
                [JsonProperty("PARTA_BS")]
                public PARTA_BSJson PARTA_BS { get; set; }

                [JsonProperty("ManufacturingAccount")]
                public ManufacturingAccountJson ManufacturingAccount { get; set; }

                [JsonProperty("TradingAccount")]
                public TradingAccountJson TradingAccount { get; set; }

                [JsonProperty("PARTA_PL")]
                public PARTA_PLJson PARTA_PL { get; set; }

                [JsonProperty("PARTA_OI")]
                public PARTA_OIJSon PARTA_OI { get; set; }

                /// <summary>
                /// This section and the other properties marked NullValueHandling.Ignore below are
                /// optional. Leaving one null drops its key instead of emitting null.
                /// </summary>
                [JsonProperty("PARTA_QD", NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD { get; set; }

                [JsonProperty("ScheduleHP", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }

                /// <summary>
                /// CorpScheduleBP, ScheduleDPM, ScheduleDOA, ScheduleDEP, ScheduleDCG, ScheduleESR
                /// and ScheduleCG have no NullValueHandling setting, so each appears in the output
                /// even when null.
                /// </summary>
                [JsonProperty("CorpScheduleBP")]
                public CorpScheduleBPJson CorpScheduleBP { get; set; }

                [JsonProperty("ScheduleDPM")]
                public ScheduleDPMJson ScheduleDPM { get; set; }

                [JsonProperty("ScheduleDOA")]
                public ScheduleDOAJson ScheduleDOA { get; set; }

                [JsonProperty("ScheduleDEP")]
                public ScheduleDEPJson ScheduleDEP { get; set; }

                [JsonProperty("ScheduleDCG")]
                public ScheduleDCGJson ScheduleDCG { get; set; }

                [JsonProperty("ScheduleESR")]
                public ScheduleESRJson ScheduleESR { get; set; }

                [JsonProperty("ScheduleCG")]
                public ScheduleCGJson ScheduleCG { get; set; }

                [JsonProperty("Schedule112A", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }

                [JsonProperty("Schedule115AD", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }

                [JsonProperty("ScheduleVDA", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }

                [JsonProperty("ScheduleOS", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }

                /// <summary>
                /// The loss set-off and carry-forward schedules (CYLA, BFLA, CFL) are always
                /// written, as null when unassigned.
                /// </summary>
                [JsonProperty("ScheduleCYLA")]
                public ScheduleCYLAJson ScheduleCYLA { get; set; }

                [JsonProperty("ScheduleBFLA")]
                public ScheduleBFLAJson ScheduleBFLA { get; set; }

                [JsonProperty("ScheduleCFL")]
                public ScheduleCFLJson ScheduleCFL { get; set; }

                [JsonProperty("ITRScheduleUD", NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleUDJson ITRScheduleUD { get; set; }

                [JsonProperty("ScheduleICDS", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS { get; set; }

                [JsonProperty("Schedule10AA", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJson Schedule10AA { get; set; }

                [JsonProperty("Schedule80G", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJson Schedule80G { get; set; }

                [JsonProperty("Schedule80GGA", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }

                [JsonProperty("Schedule80GGC", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }

                [JsonProperty("Schedule80IAC", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80IACJSon Schedule80IAC { get; set; }

                [JsonProperty("Schedule80LA", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80LAJson Schedule80LA { get; set; }

                [JsonProperty("Schedule80RA", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }

                [JsonProperty("Schedule80_IA", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJson Schedule80_IA { get; set; }

                [JsonProperty("Schedule80_IB", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJson Schedule80_IB { get; set; }

                [JsonProperty("Schedule80_IC", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJson Schedule80_IC { get; set; }

                [JsonProperty("Schedule80P", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80PJson Schedule80P { get; set; }

                /// <summary>
                /// ScheduleVIA is always written, while the deduction schedules above it are
                /// dropped when null.
                /// </summary>
                [JsonProperty("ScheduleVIA")]
                public ScheduleVIAJson ScheduleVIA { get; set; }

                [JsonProperty("ScheduleAMT", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJson ScheduleAMT { get; set; }

                [JsonProperty("ScheduleAMTC", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJson ScheduleAMTC { get; set; }

                [JsonProperty("ScheduleSI", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }

                [JsonProperty("ScheduleIF", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJson ScheduleIF { get; set; }

                [JsonProperty("ScheduleEI", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJson ScheduleEI { get; set; }

                [JsonProperty("SchedulePTI", NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }

                [JsonProperty("ScheduleTPSA", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA { get; set; }

                [JsonProperty("Schedule115TD", NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115TDJson Schedule115TD { get; set; }

                [JsonProperty("ScheduleFSI", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }

                [JsonProperty("ScheduleTR1", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }

                [JsonProperty("ScheduleFA", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }

                [JsonProperty("ScheduleGST", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }

                /// <summary>
                /// This key also uses a hyphen, which the property name replaces with an
                /// underscore. The PartB_TTI key just below uses an underscore in the JSON itself,
                /// so the two key styles must not be normalised into one.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }

                /// <summary>
                /// PartB_TTI is always written, as null when unassigned.
                /// </summary>
                [JsonProperty("PartB_TTI")]
                public PartB_TTIJson PartB_TTI { get; set; }

                [JsonProperty("ScheduleIT", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }

                /// <summary>
                /// The TDS and TCS schedules are each dropped when null, so a return with none of
                /// them omits all three keys.
                /// </summary>
                [JsonProperty("ScheduleTDS2", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }

                [JsonProperty("ScheduleTDS3", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }

                [JsonProperty("ScheduleTCS", NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }

                /// <summary>
                /// The last section of the ITR5 object. When Verification is null, it is left out
                /// rather than written as null.
                /// </summary>
                [JsonProperty("Verification", NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification { get; set; }

            }
        }
    }
}
