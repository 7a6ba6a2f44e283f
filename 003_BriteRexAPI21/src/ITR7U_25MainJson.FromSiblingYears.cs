// Classes and members that ITR7U_25MainJson's callers use but only sibling years or returns declare; each is
// copied from the nearest one that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
        /// <summary>
        /// Root object; ITR, ITR7, CreationInfo, Form_ITR7, PartA_GEN1 and PartA_GEN2 have no
        /// null-handling attributes, so each is written as null when unset.
        /// </summary>
        public ITRJson ITR { get; set; }
        // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
        public class ITRJson
        {
            public ITR7Json ITR7 { get; set; }
        }
        partial class ITR7Json
        {
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the nearest year that declares it.
            public PartA_139_8AJson PartA_139_8A { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// The schema key holds a hyphen, which a C# name cannot, so the JSON name is given
            /// here; renaming the property keeps the key "PartB-ATI".
            /// </summary>
            [JsonProperty("PartB-ATI")]
            public PartB_ATIJson PartB_ATI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            public CreationInfoJson CreationInfo { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            public class CreationInfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            public Form_ITR7Json Form_ITR7 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            public class Form_ITR7Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            public PartA_GEN1Json PartA_GEN1 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            public class PartA_GEN1Json
            {
                public OrgFirmInfoJson OrgFirmInfo { get; set; }


                public class OrgFirmInfoJson
                {
                    public AssesseeNameJson AssesseeName { get; set; }

                    public class AssesseeNameJson
                    {
                        public string SurNameOrOrgName { get; set; }
                    }
                    public string PAN { get; set; }
                    public AddressJson Address { get; set; }
                    public class AddressJson
                    {

                        /// <summary>
                        /// Numeric fields here have no ShouldSerialize methods, so an assigned but
                        /// unfilled PhoneJson writes {"STDcode":0,"PhoneNo":0}.
                        /// </summary>
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }

                        public string ResidenceNo { get; set; }
                        public bool ShouldSerializeResidenceNo()
                        {
                            // Newtonsoft.Json calls a public bool ShouldSerialize<Name>() method
                            // before writing property <Name>; returning false drops the key from
                            // the JSON, so a null, empty or otherwise rejected ResidenceNo is left
                            // out entirely rather than written as "" or null. Whether null or
                            // empty reaches true here depends only on Shared.IsValidText.
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else
                                return false;
                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // The empty check runs first, so null or "" is always left out
                            // whatever Shared.IsValidText would say; any other value is written
                            // only if Shared.IsValidText accepts it.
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
                            // Same rule as ResidenceName: null or "" is always left out, and any
                            // other text is written only when Shared.IsValidText accepts it.
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else
                            if (Shared.IsValidText(RoadOrStreet))
                                return true;
                            else
                                return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Unlike ResidenceName and RoadOrStreet, there is no empty check
                            // before the call, so the outcome for null or "" rests only on
                            // Shared.IsValidText.
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict and StateCode have no ShouldSerialize method, so
                        /// they are always written, including as null when unset.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public bool ShouldSerializeCountryCode()
                        {
                            // An unset or empty CountryCode is left out instead of being written
                            // as null or "".
                            if (string.IsNullOrEmpty(CountryCode))
                                return false;
                            else
                                return true;
                        }
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            // Zero is the int default, so an address with no PinCode set omits the
                            // key rather than sending 0; a real PinCode of 0 would be dropped as
                            // well.
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            // ZipCode is kept as a string and left out when null or empty,
                            // independent of PinCode; both can appear if both are set.
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// NullValueHandling.Ignore drops the Phone key when no PhoneJson is
                        /// assigned. Once an object is assigned, STDcode and PhoneNo are always
                        /// written, including 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public long Fax { get; set; }
                        public bool ShouldSerializeFax()
                        {
                            // Fax defaults to 0 and is left out unless set to a non-zero number.
                            if (Fax != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CountryCodeMobile and MobileNo have no ShouldSerialize methods and are
                        /// always written, as 0 when unset.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            // The secondary mobile's country code and number are each left out
                            // when 0, each on its own check, so one can appear without the other.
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
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        /// <summary>
                        /// Only the secondary email is optional; EmailAddress is always written, as
                        /// null when unset.
                        /// </summary>
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// DateOFFormOrIncorp is a plain string with no format check here; callers must
                    /// supply it in the format the filing schema expects.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string StatusOrCompanyType { get; set; }
                    public string SubStatus { get; set; }
                    public bool ShouldSerializeSubStatus()
                    {
                        // SubStatus is left out when null or empty; the other status fields in
                        // this class are always written.
                        if (string.IsNullOrEmpty(SubStatus))
                            return false;
                        else
                            return true;
                    }
                    public string ReturnFurnishedSec { get; set; }
                    public string SecExemptionClaimed { get; set; }

                }
                public string ProjectOrInstDtlsFlg { get; set; }
                public bool ShouldSerializeProjectOrInstDtlsFlg()
                {
                    // The flag is left out when null or empty. The ProjectOrInstDtls list below is
                    // left out only when null, on its own check, so an empty list is written as []
                    // whatever the flag holds.
                    if (string.IsNullOrEmpty(ProjectOrInstDtlsFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// NullValueHandling.Ignore removes only a null list; an empty List is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ProjectOrInstDtlsJson> ProjectOrInstDtls { get; set; }

                public class ProjectOrInstDtlsJson
                {
                    public string NameOfProjectOrInst { get; set; }
                    public string ActivityNature { get; set; }
                    public string ClassificationCode { get; set; }
                }
                /// <summary>
                /// A null list is left out and an empty list is written as []; each entry is
                /// written with all fields except EffectiveDate, which is dropped when null or
                /// empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderITADtlsJson> RegApprUnderITADtls { get; set; }

                public class RegApprUnderITADtlsJson
                {
                    public string SectionRegistered { get; set; }
                    public string RegSecExmpClaimed { get; set; }
                    public string RegApprovalDate { get; set; }
                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }

                    public string EffectiveDate { get; set; }
                    public bool ShouldSerializeEffectiveDate()
                    {
                        // Left out when null or empty; the approval date and other fields in the
                        // entry are always written.
                        if (string.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// A null list is left out and an empty list is written as []; within each entry
                /// only OtherLawDesc and EffectiveDate are optional.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderOthITADtlsJson> RegApprUnderOthITADtls { get; set; }

                public class RegApprUnderOthITADtlsJson
                {
                    public string LawRegistered { get; set; }
                    public string OtherLawDesc { get; set; }
                    public bool ShouldSerializeOtherLawDesc()
                    {
                        // OtherLawDesc is left out when null or empty; LawRegistered is always
                        // written.
                        if (string.IsNullOrEmpty(OtherLawDesc))
                            return false;
                        else
                            return true;
                    }
                    public string RegApprDate { get; set; }
                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }
                    public string EffectiveDate { get; set; }
                    public bool ShouldSerializeEffectiveDate()
                    {
                        if (string.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// FilingStatus has no NullValueHandling attribute, so if it is unset the output
                /// holds "FilingStatus": null rather than leaving the key out.
                /// </summary>
                public FilingStatusJson FilingStatus { get; set; }

                public class FilingStatusJson
                {
                    public ReturnFileSecJson ReturnFileSec { get; set; }

                    public class ReturnFileSecJson
                    {
                        /// <summary>
                        /// IncomeTaxSec is an int with no ShouldSerialize method, so it is always
                        /// written, as 0 when unset.
                        /// </summary>
                        public int IncomeTaxSec { get; set; }
                    }
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        // ReceiptNo is left out while 0, the long default, so it appears only once
                        // a non-zero receipt number is set.
                        if (ReceiptNo != 0)
                            return true;
                        else
                            return false;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        // The date strings in this class have no format check here; each is left
                        // out when null or empty.
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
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
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (string.IsNullOrEmpty(NoticeDateUnderSec))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ResidentialStatus has no ShouldSerialize method and is always written, as
                    /// null when unset.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string ClaimUS9090A91Flg { get; set; }
                    public bool ShouldSerializeClaimUS9090A91Flg()
                    {
                        if (string.IsNullOrEmpty(ClaimUS9090A91Flg))
                            return false;
                        else
                            return true;
                    }
                    public string AsseseeRepFlg { get; set; }
                    public bool ShouldSerializeAsseseeRepFlg()
                    {
                        // The flag and the AssesseeRep object are checked separately: the flag is
                        // left out when empty, the object when null, so either can appear without
                        // the other.
                        if (string.IsNullOrEmpty(AsseseeRepFlg))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        /// <summary>
                        /// RepPAN and RepAadhaar are each left out when null or empty, so a
                        /// representative can carry either one, both, or neither; name, capacity
                        /// and address are always written.
                        /// </summary>
                        public bool ShouldSerializeRepPAN()
                        {
                            if (string.IsNullOrEmpty(RepPAN))
                                return false;
                            else
                                return true;
                        }
                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// PartnerInFirmFlg has no ShouldSerialize method, so it is always written, as
                    /// null when unset, even when PartnerInFirm is left out.
                    /// </summary>
                    public string PartnerInFirmFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartnerInFirmJson PartnerInFirm { get; set; }

                    public class PartnerInFirmJson
                    {
                        /// <summary>
                        /// This inner list has no NullValueHandling attribute, so a
                        /// PartnerInFirmJson whose list is null writes "PartnerInFirmDtls": null.
                        /// </summary>
                        public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }

                        public class PartnerInFirmDtlsJson
                        {
                            public string NameOfFirm { get; set; }
                            public string PAN { get; set; }
                        }
                    }
                    /// <summary>
                    /// Always written, like PartnerInFirmFlg; the HeldUnlistedEqShrPrYr object
                    /// below is left out only when null.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    public class HeldUnlistedEqShrPrYrJson
                    {
                        /// <summary>
                        /// A null list here writes "HeldUnlistedEqShrPrYrDtls": null because there
                        /// is no attribute on it.
                        /// </summary>
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Opening and closing number of shares and cost of acquisition have no
                            /// ShouldSerialize methods and are always written, including 0; the
                            /// movement and price fields between them are left out when 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            /// <summary>
                            /// All amounts are long with no fraction, so values must be whole
                            /// numbers before assignment.
                            /// </summary>
                            public long OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            /// <summary>
                            /// Each of the fields below, up to ShrTrnfSaleConsideration, is left
                            /// out when 0 on its own check. For example, with 100 acquired and
                            /// nothing transferred, ShrAcqDurYrNumberOfShares is written and both
                            /// ShrTrnf fields are omitted.
                            /// </summary>
                            public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                            {
                                if (ShrAcqDurYrNumberOfShares != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long FaceValuePerShare { get; set; }
                            public bool ShouldSerializeFaceValuePerShare()
                            {
                                if (FaceValuePerShare != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long IssuePricePerShare { get; set; }
                            public bool ShouldSerializeIssuePricePerShare()
                            {
                                if (IssuePricePerShare != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long PurchasePricePerShare { get; set; }
                            public bool ShouldSerializePurchasePricePerShare()
                            {
                                if (PurchasePricePerShare != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long ShrTrnfNumberOfShares { get; set; }
                            public bool ShouldSerializeShrTrnfNumberOfShares()
                            {
                                if (ShrTrnfNumberOfShares != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long ShrTrnfSaleConsideration { get; set; }
                            public bool ShouldSerializeShrTrnfSaleConsideration()
                            {
                                if (ShrTrnfSaleConsideration != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long ClsngBalNumberOfShares { get; set; }
                            public long ClsngBalCostOfAcquisition { get; set; }
                        }
                    }
                    /// <summary>
                    /// LEIDtls is left out when null. An assigned LEIDtlsJSon with both fields
                    /// empty still writes {}, because each field is dropped on its own check.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJSon LEIDtls { get; set; }

                    public class LEIDtlsJSon
                    {
                        public string LEINumber { get;set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            else
                                return true;
                        }
                        public string ValidUptoDate { get; set; }
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            public PartA_GEN2Json PartA_GEN2 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            /// <summary>
            /// Each schedule is left out when null, so a return writes only the schedules that have
            /// been assigned.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleIJson ITRScheduleI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleIAJson ITRScheduleIA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleDJson ITRScheduleD { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleDAJson ITRScheduleDA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleJJson ITRScheduleJ { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PARTA_BSJson PARTA_BS { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleRJson ITRScheduleR { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVDAJson ScheduleVDA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleLAJson ScheduleLA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleETJson ScheduleET { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVCJson ScheduleVC { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAIJson ScheduleAI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAJson ScheduleA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IJson ScheduleIE_I { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIJson ScheduleIE_II { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIIJson ScheduleIE_III { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IVJson ScheduleIE_IV { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleHPJson ScheduleHP { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCGJson ScheduleCG { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOSJson ScheduleOS { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOAJson ScheduleOA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CorpScheduleBPJson CorpScheduleBP { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCYLAJson ScheduleCYLA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTIJson SchedulePTI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSIJson ScheduleSI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule115TDJson Schedule115TD { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule115BBIJson Schedule115BBI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFSIJson ScheduleFSI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTR1Json ScheduleTR1 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFAJson ScheduleFA { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSHJson ScheduleSH { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TIJson PartB_TI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            /// <summary>
            /// PartB_TTI and Verification have no NullValueHandling attribute, so they are written
            /// as null when unset, unlike the schedules around them.
            /// </summary>
            public PartB_TTIJson PartB_TTI { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TI2Json PartB_TI2 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TI3Json PartB_TI3 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleITJson ScheduleIT { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS2Json ScheduleTDS2 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS3Json ScheduleTDS3 { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTCSJson ScheduleTCS { get; set; }
            // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
            /// <summary>
            /// Verification is written as null when not assigned.
            /// </summary>
            public VerificationJson Verification { get; set; }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        partial class ITR7Json
        {
            partial class PartA_GEN2Json
            {
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                /// <summary>
                /// OtherDetailsFor7 is left out when null; OtherDetailsUs2_15 inside it has no
                /// attribute and is written as null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherDetailsFor7Json OtherDetailsFor7 { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                /// <summary>
                /// LiableSec44ABflg and LiableAnyOthThnINTActflg are always written, as null when
                /// unset; the detail lists next to them are left out only when null and written as
                /// [] when empty.
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJson> AuditDetails { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                public string LiableAnyOthThnINTActflg { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJson> LiableAnyOthThnINTActDetails { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentJson> AuthorFounderDtls5percent { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentNonIndJson> AuthorFounderDtls5percentNonInd { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionUs13_3bDtlsJson> ContributionUs13_3bDtls { get; set; }
                // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionHUFDtlsJson> ContributionHUFDtls { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        partial class ITR7Json
        {
            partial class PartA_GEN2Json
            {
                partial class OtherDetailsFor7Json
                {
                    // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                    public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }
                    // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                    public string ChangeInActivitiesDuringYr { get; set; }
                    // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                    public string DateOfChange { get; set; }
                    // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                    /// <summary>
                    /// The attribute and the ShouldSerialize method both remove a null value; the
                    /// method also removes "", which the attribute alone would keep.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegSec12A { get; set; }
                    // Taken from ITR7_25MainJson (ITR7_25MainJson.cs), the same year's other return, which declares it.
                    /// <summary>
                    /// Same double check as FreshRegSec12A: null is dropped by either rule, "" only
                    /// by the method.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegGrantedUs12AA { get; set; }
                }
            }
        }
    }
}
