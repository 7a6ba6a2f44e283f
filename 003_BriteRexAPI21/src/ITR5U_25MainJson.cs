/*
 * Models an ITR-5 return as a tree of nested classes that Newtonsoft.Json turns into JSON:
 * ITR5U_25MainJson holds ITR, which holds ITR5, which holds creation info, the form identity, the
 * general Part A block and one property per part or schedule. Callers build and fill the tree,
 * then hand the root to the serializer. Output keys come from the property names unless a
 * JsonProperty attribute renames them. Each member's presence is decided on its own: a public bool
 * ShouldSerializeX method drops X when it returns false, NullValueHandling.Ignore drops a null
 * reference, and members with neither have nothing here that suppresses them. None of these rules
 * change how JSON is read back in.
 */
using Newtonsoft.Json;
using System.ComponentModel;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        /// <summary>
        /// Root of the tree. No rule here suppresses it, so an instance whose ITR was never
        /// assigned still produces an "ITR" key, null under default serializer settings.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            /// <summary>
            /// Sits under the "ITR" key, so the return's content is nested two levels deep: ITR,
            /// then ITR5.
            /// </summary>
            public ITR5Json ITR5 { get; set; }

            public partial class ITR5Json
            {
                /// <summary>
                /// Has no null rule, so leaving it unassigned writes a null "CreationInfo" rather
                /// than omitting the key.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }
                /// <summary>
                /// Every member is a plain string written as assigned, null included. Only
                /// IntermediaryCity gets a value without the caller setting it.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo { get; set; }
                    public string SWCreatedBy { get; set; }
                    public string JSONCreatedBy { get; set; }
                    public string JSONCreationDate { get; set; }
                    /// <summary>
                    /// This class only stores whatever string is assigned to Digest. Nothing in it
                    /// computes or checks the value.
                    /// </summary>
                    public string Digest { get; set; }
                    /// <summary>
                    /// The initializer runs at construction, so "Delhi" is serialized unless the
                    /// caller overwrites it. When reading JSON that lacks this key, the default
                    /// also stays in place, because Newtonsoft only calls setters for keys it
                    /// finds.
                    /// </summary>
                    public string IntermediaryCity { get; set; } = "Delhi";
                }
                public Form_ITR5Json Form_ITR5 { get; set; }

                /// <summary>
                /// Every member has an initializer, so a plain new Form_ITR5Json() serializes to
                /// complete form identity values with no assignments. Any other year or version has
                /// to be assigned explicitly.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName { get; set; } = "ITR-5";
                    public string Description { get; set; } = "For firms, AOPs and BOIs";
                    /// <summary>
                    /// Held as a string, so the JSON carries a quoted "2024" rather than the number
                    /// 2024.
                    /// </summary>
                    public string AssessmentYear { get; set; } = "2024";
                    public string SchemaVer { get; set; } = "Ver1.0";
                    public string FormVer { get; set; } = "Ver1.0";
                }

                /// <summary>
                /// Like the other unattributed parts, it is written as null when unassigned, not
                /// left out.
                /// </summary>
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public partial class PartA_GEN1Json
                {
                    /// <summary>
                    /// Groups the organisation's name, identifiers, address, dates and status.
                    /// </summary>
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }

                    public class OrgFirmInfoJson
                    {
                        public AssesseeNameJson AssesseeName { get; set; }

                        public class AssesseeNameJson
                        {
                            /// <summary>
                            /// Has no ShouldSerialize method, so the key appears even when the
                            /// value is null or empty.
                            /// </summary>
                            public string SurNameOrOrgName { get; set; }
                            public string OrgOldName { get; set; }
                            /// <summary>
                            /// Newtonsoft finds this method by the exact pattern "ShouldSerialize"
                            /// plus the property name and calls it before writing OrgOldName. Null
                            /// and "" give false, so the key disappears. A string of one space is
                            /// not empty, so " " is still written. Renaming the property without
                            /// renaming this method leaves the method unused, and the key is then
                            /// written every time.
                            /// </summary>
                            public bool ShouldSerializeOrgOldName()
                            {
                                if (string.IsNullOrEmpty(this.OrgOldName))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                        }

                        /// <summary>
                        /// Has no conditional rule, so "PAN" is written even when unassigned.
                        /// </summary>
                        public string PAN { get; set; }
                        public string LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// Same empty-or-null test as OrgOldName. An unset LLPINissuedByMCA leaves
                        /// no key in the output at all, rather than an empty string.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            if (string.IsNullOrEmpty(this.LLPINissuedByMCA))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }

                        /// <summary>
                        /// The address object itself has no null rule. Only its individual members
                        /// are filtered.
                        /// </summary>
                        public AddressJson Address { get; set; }

                        public class AddressJson
                        {
                            public string ResidenceNo { get; set; }
                            /// <summary>
                            /// The decision rests wholly on Shared.IsValidText, which gets the raw
                            /// value, null included. Whether an unset ResidenceNo is written
                            /// depends entirely on what that method returns for null.
                            /// </summary>
                            public bool ShouldSerializeResidenceNo()
                            {
                                if (Shared.IsValidText(this.ResidenceNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string ResidenceName { get; set; }
                            /// <summary>
                            /// Null and "" are rejected before Shared.IsValidText is called, so
                            /// that method only ever sees non-empty text for ResidenceName. A
                            /// non-empty value is then written only if IsValidText also accepts it.
                            /// </summary>
                            public bool ShouldSerializeResidenceName()
                            {
                                if (string.IsNullOrEmpty(this.ResidenceName))
                                {
                                    return false;
                                }
                                else if (Shared.IsValidText(this.ResidenceName))
                                    return true;
                                else
                                    return false;
                            }
                            public string RoadOrStreet { get; set; }
                            /// <summary>
                            /// Same two-stage test as ResidenceName. Null or empty is dropped at
                            /// once, and other text must still pass Shared.IsValidText.
                            /// </summary>
                            public bool ShouldSerializeRoadOrStreet()
                            {
                                if (string.IsNullOrEmpty(this.RoadOrStreet))
                                {
                                    return false;
                                }
                                else if (Shared.IsValidText(this.RoadOrStreet))
                                    return true;
                                else
                                    return false;
                            }
                            public string LocalityOrArea { get; set; }
                            /// <summary>
                            /// Like ResidenceNo, there is no empty check first, so
                            /// Shared.IsValidText alone decides and may be handed null.
                            /// </summary>
                            public bool ShouldSerializeLocalityOrArea()
                            {
                                if (Shared.IsValidText(this.LocalityOrArea))
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// CityOrTownOrDistrict, StateCode and CountryCode have no rule of
                            /// their own, so their keys are written even when null.
                            /// </summary>
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// Stored as an int, so leading zeros in an entered code cannot
                            /// survive. Its default of 0 doubles as the "not given" marker.
                            /// </summary>
                            public int PinCode { get; set; }
                            /// <summary>
                            /// Only exactly 0 is dropped. An untouched PinCode leaves no key,
                            /// 123456 is written as 123456, and a negative number would still be
                            /// written. A real value of 0 cannot be emitted.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (this.PinCode == 0)
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public string ZipCode { get; set; }

                            /// <summary>
                            /// Independent of PinCode: with PinCode 0 and ZipCode "" neither key
                            /// appears, and with both set both appear.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(this.ZipCode))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }

                            /// <summary>
                            /// When Phone is null the whole "Phone" key is omitted. Once a
                            /// PhoneJson is assigned, both of its numbers are written, zeros
                            /// included.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }

                            public class PhoneJson
                            {
                                /// <summary>
                                /// Both numbers are longs, so parsing text such as "0123" into
                                /// STDcode stores 123, and the leading zero is gone from the JSON.
                                /// </summary>
                                public long STDcode { get; set; }
                                public long PhoneNo { get; set; }
                            }

                            /// <summary>
                            /// CountryCodeMobile and MobileNo carry no zero rule, so an unset value
                            /// is written as 0, unlike the secondary mobile fields below.
                            /// </summary>
                            public long CountryCodeMobile { get; set; }

                            public long MobileNo { get; set; }

                            public long CountryCodeMobileNoSec { get; set; }
                            /// <summary>
                            /// Tested separately from MobileNoSec. Setting only MobileNoSec writes
                            /// that number without a country code key, and the reverse also holds.
                            /// </summary>
                            public bool ShouldSerializeCountryCodeMobileNoSec()
                            {
                                if (this.CountryCodeMobileNoSec == 0)
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }

                            public long MobileNoSec { get; set; }
                            /// <summary>
                            /// Same rule as the secondary country code: 0 means absent, and any
                            /// non-zero number is written.
                            /// </summary>
                            public bool ShouldSerializeMobileNoSec()
                            {
                                if (this.MobileNoSec == 0)
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// The primary email has no rule, so it is always present in the
                            /// output, possibly as null.
                            /// </summary>
                            public string EmailAddress { get; set; }

                            public string EmailAddressSecondary { get; set; }

                            /// <summary>
                            /// The secondary email is dropped when null or "". Whitespace-only text
                            /// counts as present.
                            /// </summary>
                            public bool ShouldSerializeEmailAddressSecondary()
                            {
                                if (string.IsNullOrEmpty(this.EmailAddressSecondary))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                        }

                        /// <summary>
                        /// Dates are plain strings. No format is parsed or checked here, so
                        /// whatever text is assigned is written verbatim.
                        /// </summary>
                        public string DateOFFormOrIncorp { get; set; }

                        public string DateofBusCommencement { get; set; }
                        /// <summary>
                        /// Unlike DateOFFormOrIncorp just above, this date is dropped when null or
                        /// empty.
                        /// </summary>
                        public bool ShouldSerializeDateofBusCommencement()
                        {
                            if (string.IsNullOrEmpty(this.DateofBusCommencement))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// StatusOrCompanyType is always written. SubStatus, below, is optional.
                        /// </summary>
                        public string StatusOrCompanyType { get; set; }
                        public string SubStatus { get; set; }

                        /// <summary>
                        /// Reads SubStatus without "this.", which makes no difference here. It is
                        /// dropped when null or "".
                        /// </summary>
                        public bool ShouldSerializeSubStatus()
                        {
                            if (string.IsNullOrEmpty(SubStatus))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                    }

                    /// <summary>
                    /// Filing details live partly in ReturnFileSec and partly as direct members of
                    /// this class. Both sets are filtered by their own ShouldSerialize methods.
                    /// </summary>
                    public FilingStatusJson FilingStatus { get; set; }

                    public partial class FilingStatusJson
                    {
                        public ReturnFileSecJson ReturnFileSec { get; set; }

                        public partial class ReturnFileSecJson
                        {
                            /// <summary>
                            /// No ShouldSerialize method, so an unset IncomeTaxSec is written as 0
                            /// rather than omitted.
                            /// </summary>
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                if (string.IsNullOrEmpty(this.NewTaxRegime))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// An int whose 0 default means "not chosen". Only non-zero codes reach
                            /// the JSON, and there is no way to emit an explicit 0.
                            /// </summary>
                            public int OptingNewTaxRegime { get; set; }

                            public bool ShouldSerializeOptingNewTaxRegime()
                            {
                                if (this.OptingNewTaxRegime == 0)
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public string Section115BADAY { get; set; }
                            public bool ShouldSerializeSection115BADAY()
                            {
                                if (string.IsNullOrEmpty(this.Section115BADAY))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// Form10IFDate and Form10IFAckNo, below, are tested separately. A date
                            /// with a zero acknowledgement number writes only the date.
                            /// </summary>
                            public string Form10IFDate { get; set; }

                            public bool ShouldSerializeForm10IFDate()
                            {
                                if (string.IsNullOrEmpty(this.Form10IFDate))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// Acknowledgement numbers are longs. 0 is omitted, and any other value
                            /// is written as a bare number.
                            /// </summary>
                            public long Form10IFAckNo { get; set; }
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                if (this.Form10IFAckNo == 0)
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// NoticeNo and NoticeDate are checked separately, so either can appear
                            /// without the other.
                            /// </summary>
                            public string NoticeNo { get; set; }
                            public bool ShouldSerializeNoticeNo()
                            {
                                if (string.IsNullOrEmpty(this.NoticeNo))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public string NoticeDate { get; set; }
                            public bool ShouldSerializeNoticeDate()
                            {
                                if (string.IsNullOrEmpty(this.NoticeDate))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }

                            /// <summary>
                            /// Uses NullValueHandling.Ignore instead of a ShouldSerialize method.
                            /// Null is dropped, but an empty string is written as "", unlike the
                            /// neighbouring strings that drop "" too.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string OptOutNewTaxRegime_Method { get; set; }

                            /// <summary>
                            /// Same null-only rule as OptOutNewTaxRegime_Method: an empty string
                            /// here still produces the key with value "".
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string OptOutNewTaxRegime_Form10IEA_AY24_25 { get; set; }
                            public string Form10IEADate_AY24_25 { get; set; }
                            /// <summary>
                            /// The Form 10-IEA date and acknowledgement number in ReturnFileSec are
                            /// filtered separately, just as the AY-free pair on FilingStatus is.
                            /// </summary>
                            public bool ShouldSerializeForm10IEADate_AY24_25()
                            {
                                if (string.IsNullOrEmpty(this.Form10IEADate_AY24_25))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public long Form10IEAAckNo_AY24_25 { get; set; }
                            public bool ShouldSerializeForm10IEAAckNo_AY24_25()
                            {
                                if (this.Form10IEAAckNo_AY24_25 == 0)
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public string Yes_ContOptOutNewTaxReg { get; set; }
                            /// <summary>
                            /// Dropped when null or empty. Its counterpart No_OptOutNewTaxReg has
                            /// no such rule.
                            /// </summary>
                            public bool ShouldSerializeYes_ContOptOutNewTaxReg()
                            {
                                if (string.IsNullOrEmpty(this.Yes_ContOptOutNewTaxReg))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// Has neither a ShouldSerialize method nor a null rule, so the key is
                            /// written even when null. A ReturnFileSec with only the "Yes" flag set
                            /// still produces this key.
                            /// </summary>
                            public string No_OptOutNewTaxReg { get; set; }
                        }
                        /// <summary>
                        /// From here on the members belong to FilingStatusJson itself, not
                        /// ReturnFileSec, so their keys sit beside "ReturnFileSec" in the JSON.
                        /// </summary>
                        public string BusinessTrustFlag { get; set; }

                        public bool ShouldSerializeBusinessTrustFlag()
                        {
                            if (string.IsNullOrEmpty(this.BusinessTrustFlag))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string InvstmntFundRefrdSec115UB { get; set; }

                        public bool ShouldSerializeInvstmntFundRefrdSec115UB()
                        {
                            if (string.IsNullOrEmpty(this.InvstmntFundRefrdSec115UB))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// A long receipt number where 0 means absent. An unset receipt leaves no
                        /// key.
                        /// </summary>
                        public long ReceiptNo { get; set; }

                        public bool ShouldSerializeReceiptNo()
                        {
                            if (this.ReceiptNo == 0)
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string OrigRetFiledDate { get; set; }
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            if (string.IsNullOrEmpty(this.OrigRetFiledDate))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// Most flag strings below follow one pattern: dropped when null or "",
                        /// otherwise written verbatim with no check on the allowed values.
                        /// </summary>
                        public string ResidentialStatus { get; set; }

                        public bool ShouldSerializeResidentialStatus()
                        {
                            if (string.IsNullOrEmpty(this.ResidentialStatus))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string ForeignExchangeFlag { get; set; }

                        public bool ShouldSerializeForeignExchangeFlag()
                        {
                            if (string.IsNullOrEmpty(this.ForeignExchangeFlag))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string StartUpDPIITFlag { get; set; }

                        public bool ShouldSerializeStartUpDPIITFlag()
                        {
                            if (string.IsNullOrEmpty(this.StartUpDPIITFlag))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// Filtered independently of StartUpDPIITFlag, so a recognition number can
                        /// be written even when the flag is empty.
                        /// </summary>
                        public string RecgnNumAllottedByDPIIT { get; set; }

                        public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                        {
                            if (string.IsNullOrEmpty(this.RecgnNumAllottedByDPIIT))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string InterMinisterialCertFlag { get; set; }

                        public bool ShouldSerializeInterMinisterialCertFlag()
                        {
                            if (string.IsNullOrEmpty(this.InterMinisterialCertFlag))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string CertificationNumber { get; set; }

                        public bool ShouldSerializeCertificationNumber()
                        {
                            if (string.IsNullOrEmpty(this.CertificationNumber))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// The property name starts with a lowercase letter, and the method name
                        /// must match it exactly. ShouldSerializeIfMSME would not be picked up.
                        /// </summary>
                        public string ifMSME { get; set; }

                        public bool ShouldSerializeifMSME()
                        {
                            if (string.IsNullOrEmpty(this.ifMSME))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string RegNumMSMEDAct2006 { get; set; }

                        public bool ShouldSerializeRegNumMSMEDAct2006()
                        {
                            if (string.IsNullOrEmpty(this.RegNumMSMEDAct2006))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// NRI_PE, FiiFpiFlag and NriSEPinIndia are each dropped only when null or
                        /// empty. Nothing here ties one to another.
                        /// </summary>
                        public string NRI_PE { get; set; }

                        public bool ShouldSerializeNRI_PE()
                        {
                            if (string.IsNullOrEmpty(this.NRI_PE))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string FiiFpiFlag { get; set; }

                        public bool ShouldSerializeFiiFpiFlag()
                        {
                            if (string.IsNullOrEmpty(this.FiiFpiFlag))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string NriSEPinIndia { get; set; }

                        public bool ShouldSerializeNriSEPinIndia()
                        {
                            if (string.IsNullOrEmpty(this.NriSEPinIndia))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// AggrPaymentTransac and NumberOfUsers treat 0 as absent. A real count of
                        /// zero is left out of the JSON rather than written as 0.
                        /// </summary>
                        public long AggrPaymentTransac { get; set; }

                        public bool ShouldSerializeAggrPaymentTransac()
                        {
                            if (this.AggrPaymentTransac == 0)
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public long NumberOfUsers { get; set; }

                        public bool ShouldSerializeNumberOfUsers()
                        {
                            if (this.NumberOfUsers == 0)
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string SebiRegnNo { get; set; }

                        public bool ShouldSerializeSebiRegnNo()
                        {
                            if (string.IsNullOrEmpty(this.SebiRegnNo))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// Has no rule, so the flag is always written, while its details in
                        /// AssesseeRep are dropped only when null. The code does not force the flag
                        /// and the details to agree.
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }
                        /// <summary>
                        /// The flag is filtered on emptiness, but the PartnerInFirm details further
                        /// down have a separate null rule. Either can appear without the other.
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }

                        public bool ShouldSerializePartnerInFirmFlg()
                        {
                            if (string.IsNullOrEmpty(this.PartnerInFirmFlg))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// Like AsseseeRepFlg, the flag has no rule and is written even when null.
                        /// Its detail object, just below, is omitted when null.
                        /// </summary>
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        /// <summary>
                        /// The Yes and No variants are tested separately. If a caller sets both,
                        /// both keys are written.
                        /// </summary>
                        public string OptingTaxation115BAEYes { get; set; }

                        public bool ShouldSerializeOptingTaxation115BAEYes()
                        {
                            if (string.IsNullOrEmpty(this.OptingTaxation115BAEYes))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string OptingTaxation115BAENo { get; set; }

                        public bool ShouldSerializeOptingTaxation115BAENo()
                        {
                            if (string.IsNullOrEmpty(this.OptingTaxation115BAENo))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// The JSON key starts with a digit, which a C# identifier cannot, so the
                        /// attribute supplies the key. The matching ShouldSerialize method still
                        /// follows the C# property name, Sec115BAEReturnFiling_24_25, not the JSON
                        /// key.
                        /// </summary>
                        [JsonProperty("115BAEReturnFiling_24_25")]
                        public string Sec115BAEReturnFiling_24_25 { get; set; }

                        public bool ShouldSerializeSec115BAEReturnFiling_24_25()
                        {
                            if (string.IsNullOrEmpty(this.Sec115BAEReturnFiling_24_25))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }

                        /// <summary>
                        /// Omitted when null. When present, it is written regardless of
                        /// PartnerInFirmFlg.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }
                        /// <summary>
                        /// A FilingStatus-level member kept apart from the opt-out members inside
                        /// ReturnFileSec. Both can be written in the same document.
                        /// </summary>
                        public string OptOutNewTaxRegime { get; set; }

                        public bool ShouldSerializeOptOutNewTaxRegime()
                        {
                            if (string.IsNullOrEmpty(this.OptOutNewTaxRegime))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string Form10IEADate { get; set; }

                        public bool ShouldSerializeForm10IEADate()
                        {
                            if (string.IsNullOrEmpty(this.Form10IEADate))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// Filtered separately from Form10IEADate: 0 drops only this key, and the
                        /// date is kept if it is set.
                        /// </summary>
                        public long Form10IEAAckNo { get; set; }
                        public bool ShouldSerializeForm10IEAAckNo()
                        {
                            if (this.Form10IEAAckNo == 0)
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        /// <summary>
                        /// Form10IFADate and Form10IFAAckNo follow the same pairing as the 10-IEA
                        /// members: the string is dropped when empty and the number when 0.
                        /// </summary>
                        public string Form10IFADate { get; set; }

                        public bool ShouldSerializeForm10IFADate()
                        {
                            if (string.IsNullOrEmpty(this.Form10IFADate))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public long Form10IFAAckNo { get; set; }
                        public bool ShouldSerializeForm10IFAAckNo()
                        {
                            if (this.Form10IFAAckNo == 0)
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }

                        /// <summary>
                        /// Omitted when null. Its contents follow LEIDtlsJSon's own rules.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public LEIDtlsJSon LEIDtls { get; set; }
                        /// <summary>
                        /// The last member of FilingStatus. It is dropped when null or empty, like
                        /// most of the flags above.
                        /// </summary>
                        public string ItrFilingDueDate { get; set; }

                        public bool ShouldSerializeItrFilingDueDate()
                        {
                            if (string.IsNullOrEmpty(this.ItrFilingDueDate))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                    }
                }

                /// <summary>
                /// PartA_GEN2 and PartA_139_8A have no null rule, so each is written as null when
                /// unassigned.
                /// </summary>
                public PartA_GEN2Json PartA_GEN2 { get; set; }

                public PartA_139_8AJson PartA_139_8A { get; set; }

                /// <summary>
                /// The attribute sets a hyphenated key that a C# name cannot hold, and it also
                /// drops the part when null.
                /// </summary>
                [JsonProperty("PartB-ATI", NullValueHandling = NullValueHandling.Ignore)]
                public PartB_ATIJson PartB_ATI { get; set; }

                /// <summary>
                /// The balance sheet part has no null rule and is written even when unassigned.
                /// </summary>
                public PARTA_BSJson PARTA_BS { get; set; }

                /// <summary>
                /// ManufacturingAccount and TradingAccount are both left out entirely when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJson ManufacturingAccount { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJson TradingAccount { get; set; }

                /// <summary>
                /// Like PARTA_BS, the profit and loss part is written as null when unassigned, not
                /// omitted.
                /// </summary>
                public PARTA_PLJson PARTA_PL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }

                /// <summary>
                /// CorpScheduleBP and the depreciation, capital gains and ESR schedules after it
                /// through ScheduleCG carry no null rule. Each is written, as null if unassigned.
                /// </summary>
                public CorpScheduleBPJson CorpScheduleBP { get; set; }

                public ScheduleDPMJson ScheduleDPM { get; set; }

                public ScheduleDOAJson ScheduleDOA { get; set; }

                public ScheduleDEPJson ScheduleDEP { get; set; }

                public ScheduleDCGJson ScheduleDCG { get; set; }

                public ScheduleESRJson ScheduleESR { get; set; }

                public ScheduleCGJson ScheduleCG { get; set; }

                /// <summary>
                /// From here most schedules use NullValueHandling.Ignore, so an unassigned schedule
                /// adds no key at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }

                /// <summary>
                /// ScheduleCYLA, ScheduleBFLA and ScheduleCFL have no null rule and are always
                /// written, null if unassigned.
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

                /// <summary>
                /// The deduction schedules Schedule80G through Schedule80P are each dropped when
                /// null.
                /// </summary>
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
                /// Unlike the optional deduction schedules around it, ScheduleVIA has no null rule
                /// and is written even when null.
                /// </summary>
                public ScheduleVIAJson ScheduleVIA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJson ScheduleAMT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJson ScheduleAMTC { get; set; }

                /// <summary>
                /// ScheduleSI through ScheduleGST are each omitted when null, so a return that uses
                /// none of them gets none of these keys.
                /// </summary>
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
                /// Renamed to a hyphenated key like PartB-ATI, but without
                /// NullValueHandling.Ignore. An unassigned PartB_TI is still written.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }

                /// <summary>
                /// No attribute, so the "PartB_TTI" key keeps its underscore and is written even
                /// when null.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }

                /// <summary>
                /// ScheduleIT and the TDS and TCS schedules after it are omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }

                /// <summary>
                /// The last member of ITR5Json. It is omitted when null, so the key appears only
                /// once a VerificationJson is assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification { get; set; }
            }
        }
    }
}
