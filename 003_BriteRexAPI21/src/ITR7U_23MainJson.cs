/*
 * Declares a nested object model that Newtonsoft.Json maps to and from one JSON document, shaped
 * as {"ITR":{"ITR7":{...}}}, with each property of ITR7Json becoming one section key. The classes
 * hold data only. What appears in the output is decided by two serializer conventions.
 * NullValueHandling.Ignore drops a null object or list. Newtonsoft calls each ShouldSerializeX
 * method by name while writing and drops property X when it returns false, mostly for a null or
 * empty string or a zero number. Both rules act only on writing: reading leaves any absent key at
 * its default, null for references and 0 for numbers, and a null link at any level cuts off
 * everything beneath it.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_23MainJson
    {
        /// <summary>
        /// The only root member. It has no attribute, so under Newtonsoft's default settings an
        /// unset value is written as "ITR": null rather than left out.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// A wrapper that adds the ITR7 nesting level to the output.
        /// </summary>
        public class ITRJson
        {
            public ITR7Json ITR7 { get; set; }
        }

        public partial class ITR7Json
        {
            /// <summary>
            /// CreationInfo through PartA_139_8A carry no JsonProperty attribute. Unlike most
            /// sections below, they are written even when null, as a JSON null, under the
            /// serializer's default NullValueHandling.
            /// </summary>
            public CreationInfoJson CreationInfo { get; set; }
            public Form_ITR7Json Form_ITR7 { get; set; }
            public PartA_GEN1Json PartA_GEN1 { get; set; }
            public PartA_GEN2Json PartA_GEN2 { get; set; }
            public PartA_139_8AJson PartA_139_8A { get; set; }

            /// <summary>
            /// Each section marked NullValueHandling.Ignore produces no key at all while it is
            /// null, so a section never assigned simply disappears from the output. On reading, an
            /// explicit null in the JSON is skipped rather than assigned.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleIJson ITRScheduleI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleIAJson ITRScheduleIA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleDJson ITRScheduleD { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleDAJson ITRScheduleDA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleJJson ITRScheduleJ { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PARTA_BSJson PARTA_BS { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleRJson ITRScheduleR { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVDAJson ScheduleVDA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleLAJson ScheduleLA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleETJson ScheduleET { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVCJson ScheduleVC { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAIJson ScheduleAI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAJson ScheduleA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IJson ScheduleIE_I { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIJson ScheduleIE_II { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIIJson ScheduleIE_III { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IVJson ScheduleIE_IV { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleHPJson ScheduleHP { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCGJson ScheduleCG { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOSJson ScheduleOS { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOAJson ScheduleOA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CorpScheduleBPJson CorpScheduleBP { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCYLAJson ScheduleCYLA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTIJson SchedulePTI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSIJson ScheduleSI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule115TDJson Schedule115TD { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule115BBIJson Schedule115BBI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFSIJson ScheduleFSI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTR1Json ScheduleTR1 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFAJson ScheduleFA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSHJson ScheduleSH { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TIJson PartB_TI { get; set; }
            /// <summary>
            /// PartB_TTI sits among ignored-null sections but has no attribute of its own, so when
            /// unset it is written as null, like the first five sections.
            /// </summary>
            public PartB_TTIJson PartB_TTI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TI2Json PartB_TI2 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TI3Json PartB_TI3 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleITJson ScheduleIT { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS2Json ScheduleTDS2 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS3Json ScheduleTDS3 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTCSJson ScheduleTCS { get; set; }

            /// <summary>
            /// A C# identifier cannot contain a hyphen, so this attribute maps the property to the
            /// key PartB-ATI for both reading and writing; without it the key would be PartB_ATI.
            /// Null handling is not overridden, so a null value is still written.
            /// </summary>
            [JsonProperty("PartB-ATI")]
            public PartB_ATIJson PartB_ATI { get; set; }
            /// <summary>
            /// Verification has no attribute, so it is written as null when unset.
            /// </summary>
            public VerificationJson Verification { get; set; }

            /// <summary>
            /// All six members are plain strings with no ShouldSerialize method, so each is written
            /// even when null or empty.
            /// </summary>
            public class CreationInfoJson
            {
                public String SWVersionNo { get; set; }
                public String SWCreatedBy { get; set; }
                public String JSONCreatedBy { get; set; }
                public String JSONCreationDate { get; set; }
                public String IntermediaryCity { get; set; }
                public String Digest { get; set; }
            }

            /// <summary>
            /// The values are kept as strings, so AssessmentYear, SchemaVer and FormVer go out
            /// exactly as assigned, with no numeric formatting or checking. All five are always
            /// written.
            /// </summary>
            public class Form_ITR7Json
            {
                public String FormName { get; set; }
                public String Description { get; set; }
                public String AssessmentYear { get; set; }
                public String SchemaVer { get; set; }
                public String FormVer { get; set; }
            }
            /// <summary>
            /// Uses three ways of omitting members: a ShouldSerialize method for the flag, ignored
            /// nulls for the three lists, and none at all for OrgFirmInfo and FilingStatus, which
            /// are written as null when unset.
            /// </summary>
            public class PartA_GEN1Json
            {
                public OrgFirmInfoJson OrgFirmInfo { get; set; }
                public String ProjectOrInstDtlsFlg { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by the ShouldSerialize prefix plus the exact
                /// property name. Returning false for both null and "" means an empty flag is left
                /// out rather than written as "". Renaming the property without renaming this
                /// method silently turns the check off, and the flag is then always written.
                /// </summary>
                public bool ShouldSerializeProjectOrInstDtlsFlg()
                {
                    if (String.IsNullOrEmpty(ProjectOrInstDtlsFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Ignore applies only to null: an empty list still serializes as []. Leave a list
                /// null to drop its key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ProjectOrInstDtlsJson> ProjectOrInstDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderITADtlsJson> RegApprUnderITADtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderOthITADtlsJson> RegApprUnderOthITADtls { get; set; }

                public FilingStatusJson FilingStatus { get; set; }

                public class OrgFirmInfoJson
                {
                    public AssesseeNameJson AssesseeName { get; set; }
                    public String PAN { get; set; }
                    public AddressJson Address { get; set; }
                    public String DateOFFormOrIncorp { get; set; }
                    /// <summary>
                    /// StatusOrCompanyType is always written, while SubStatus below is dropped when
                    /// null or empty.
                    /// </summary>
                    public String StatusOrCompanyType { get; set; }
                    public String SubStatus { get; set; }
                    public bool ShouldSerializeSubStatus()
                    {
                        if (String.IsNullOrEmpty(SubStatus))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ReturnFurnishedSec and SecExemptionClaimed have no guard, so a null value is
                    /// written as JSON null.
                    /// </summary>
                    public String ReturnFurnishedSec { get; set; }
                    public String SecExemptionClaimed { get; set; }
                    public class AssesseeNameJson
                    {
                        public String SurNameOrOrgName { get; set; }
                    }

                    /// <summary>
                    /// Each optional member has its own rule. Some are dropped on null or empty,
                    /// some on a zero number, and four depend on Shared.IsValidText. Members with
                    /// no rule, such as CityOrTownOrDistrict, StateCode, CountryCodeMobile,
                    /// MobileNo and EmailAddress, are always written.
                    /// </summary>
                    public class AddressJson
                    {
                        public String ResidenceNo { get; set; }
                        /// <summary>
                        /// Unlike ResidenceName below, ResidenceNo goes to Shared.IsValidText with
                        /// no empty check first. The whole decision, including for null or "",
                        /// rests on that method's result.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else
                                return false;
                        }
                        public String ResidenceName { get; set; }
                        /// <summary>
                        /// The empty check runs first, so Shared.IsValidText is consulted only for
                        /// a non-empty value. For example, "" returns false at the first test
                        /// without that call, while "A" returns whatever IsValidText("A") returns.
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
                        public String RoadOrStreet { get; set; }
                        /// <summary>
                        /// Follows the same two-step rule as ResidenceName: null or empty is
                        /// dropped first, then Shared.IsValidText decides.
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
                        public String LocalityOrArea { get; set; }
                        /// <summary>
                        /// Follows the same single-step rule as ResidenceNo: Shared.IsValidText
                        /// alone decides, and it receives null when the property is unset.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict and StateCode have no guard and are always written,
                        /// with null written as JSON null.
                        /// </summary>
                        public String CityOrTownOrDistrict { get; set; }
                        public String StateCode { get; set; }
                        public String CountryCode { get; set; }
                        /// <summary>
                        /// Dropped only on null or empty. No Shared.IsValidText check applies here,
                        /// unlike the street lines above.
                        /// </summary>
                        public bool ShouldSerializeCountryCode()
                        {
                            if (String.IsNullOrEmpty(CountryCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// As an int, an unset PinCode reads as 0, and the check below treats 0 as
                        /// absent. A PinCode of 0 therefore never appears in the output.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public String ZipCode { get; set; }
                        /// <summary>
                        /// Dropped on null or empty. Nothing here stops PinCode and ZipCode from
                        /// both being written, or both being left out.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (String.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Phone is dropped only when the object itself is null. Once it is set,
                        /// both STDcode and PhoneNo are written even if they are 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public class PhoneJson
                        {
                            /// <summary>
                            /// STDcode is an int and PhoneNo a long, so any leading zeros in the
                            /// digits are lost on assignment and never written.
                            /// </summary>
                            public int STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                        public long Fax { get; set; }
                        /// <summary>
                        /// Treats 0 as absent, as PinCode does, so an unset Fax is left out.
                        /// </summary>
                        public bool ShouldSerializeFax()
                        {
                            if (Fax != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CountryCodeMobile and MobileNo have no ShouldSerialize method, so they
                        /// are written even when 0. The secondary pair below is dropped on 0. Each
                        /// secondary member is checked on its own, so one can appear without the
                        /// other.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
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
                        /// EmailAddress is always written, null included. Only the secondary
                        /// address is optional.
                        /// </summary>
                        public String EmailAddress { get; set; }
                        public String EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (String.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }

                    }
                }

                /// <summary>
                /// All three strings are written whenever an entry exists. Entries appear only when
                /// ProjectOrInstDtls is non-null.
                /// </summary>
                public class ProjectOrInstDtlsJson
                {
                    public String NameOfProjectOrInst { get; set; }
                    public String ActivityNature { get; set; }
                    public String ClassificationCode { get; set; }
                }

                /// <summary>
                /// Every member except EffectiveDate is written unconditionally. EffectiveDate is
                /// dropped when null or empty.
                /// </summary>
                public class RegApprUnderITADtlsJson
                {
                    public String SectionRegistered { get; set; }
                    public String RegSecExmpClaimed { get; set; }
                    public String RegApprovalDate { get; set; }
                    public String ApprovalRegistrationNo { get; set; }
                    public String ApprovingAuthority { get; set; }
                    public String EffectiveDate { get; set; }
                    public bool ShouldSerializeEffectiveDate()
                    {
                        if (String.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }

                }

                /// <summary>
                /// OtherLawDesc and EffectiveDate are the two optional members, each dropped when
                /// null or empty. Nothing here checks LawRegistered against OtherLawDesc.
                /// </summary>
                public class RegApprUnderOthITADtlsJson
                {
                    public String LawRegistered { get; set; }
                    public String OtherLawDesc { get; set; }
                    public bool ShouldSerializeOtherLawDesc()
                    {
                        if (String.IsNullOrEmpty(OtherLawDesc))
                            return false;
                        else
                            return true;
                    }
                    public String RegApprDate { get; set; }
                    public String ApprovalRegistrationNo { get; set; }
                    public String ApprovingAuthority { get; set; }
                    public String EffectiveDate { get; set; }
                    public bool ShouldSerializeEffectiveDate()
                    {
                        if (String.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }

                }

                /// <summary>
                /// Strings with a ShouldSerialize method are dropped when null or empty, and
                /// ReceiptNo is dropped when 0. ResidentialStatus, PartnerInFirmFlg and
                /// HeldUnlistedEqShrPrYrFlg have no guard and are always written.
                /// </summary>
                public class FilingStatusJson
                {
                    public ReturnFileSecJson ReturnFileSec { get; set; }
                    /// <summary>
                    /// A long, where 0 is treated as no value and omitted, so an unset ReceiptNo
                    /// and a real zero look the same.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                            return true;
                        else
                            return false;
                    }
                    public String OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (String.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else
                            return true;
                    }
                    public String UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (String.IsNullOrEmpty(UniqueNumNoticeUs))
                            return false;
                        else
                            return true;
                    }
                    public String NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (String.IsNullOrEmpty(NoticeDateUnderSec))
                            return false;
                        else
                            return true;
                    }
                    public String ResidentialStatus { get; set; }
                    public String ClaimUS9090A91Flg { get; set; }
                    public bool ShouldSerializeClaimUS9090A91Flg()
                    {
                        if (String.IsNullOrEmpty(ClaimUS9090A91Flg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Nothing here links AsseseeRepFlg to AssesseeRep. The flag is dropped when
                    /// empty and the object when null, each by its own test, so keeping the two in
                    /// step is left to the code that fills them.
                    /// </summary>
                    public String AsseseeRepFlg { get; set; }
                    public bool ShouldSerializeAsseseeRepFlg()
                    {
                        if (String.IsNullOrEmpty(AsseseeRepFlg))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    /// <summary>
                    /// PartnerInFirmFlg has no guard and is written even when null, while
                    /// PartnerInFirm beside it is dropped when null. HeldUnlistedEqShrPrYrFlg and
                    /// its object repeat this pattern.
                    /// </summary>
                    public String PartnerInFirmFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartnerInFirmJson PartnerInFirm { get; set; }

                    public String HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    /// <summary>
                    /// IncomeTaxSec is an int with no guard, so 0 is written whenever ReturnFileSec
                    /// exists but the value was never set.
                    /// </summary>
                    public class ReturnFileSecJson
                    {
                        public int IncomeTaxSec { get; set; }
                    }

                    public class AssesseeRepJson
                    {
                        /// <summary>
                        /// RepName, RepCapacity and RepAddress are always written. RepPAN and
                        /// RepAadhaar below are each dropped when null or empty, independently of
                        /// each other.
                        /// </summary>
                        public String RepName { get; set; }
                        public String RepCapacity { get; set; }
                        public String RepAddress { get; set; }
                        public String RepPAN { get; set; }
                        public bool ShouldSerializeRepPAN()
                        {
                            if (String.IsNullOrEmpty(RepPAN))
                                return false;
                            else
                                return true;
                        }
                        public String RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (String.IsNullOrEmpty(RepAadhaar))
                                return false;
                            else
                                return true;
                        }

                    }

                    public class PartnerInFirmJson
                    {
                        /// <summary>
                        /// This list has no attribute. A PartnerInFirm object with a null list
                        /// writes "PartnerInFirmDtls": null, and an empty list writes [].
                        /// </summary>
                        public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }

                        public class PartnerInFirmDtlsJson
                        {
                            public String NameOfFirm { get; set; }
                            public String PAN { get; set; }
                        }

                    }

                    public class HeldUnlistedEqShrPrYrJson
                    {
                        /// <summary>
                        /// Like PartnerInFirmDtls, this list has no null handling of its own, so a
                        /// set parent with an unset list writes the key as null.
                        /// </summary>
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        /// <summary>
                        /// The opening and closing balances, both the number of shares and the
                        /// cost, are always written, even as 0. The acquisition and transfer
                        /// figures between them are each dropped on 0.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public String NameOfCompany { get; set; }
                            public String CompanyType { get; set; }
                            public String PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                if (String.IsNullOrEmpty(PAN))
                                    return false;
                                else
                                    return true;
                            }
                            public long OpngBalNumberOfShares { get; set; }
                            public long OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            /// <summary>
                            /// Every guarded long here uses 0 to mean "not given". For example, a
                            /// year with no shares acquired leaves ShrAcqDurYrNumberOfShares at 0,
                            /// and the key is omitted rather than written as 0.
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

                }

            }
            public partial class PartA_GEN2Json
            {
                /// <summary>
                /// OtherDetailsFor7 and every list in this class are dropped when null. The two
                /// flag strings have no guard and are written even when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherDetailsFor7Json OtherDetailsFor7 { get; set; }

                /// <summary>
                /// Flag and list pair: LiableSec44ABflg is always written, and AuditDetails only
                /// when non-null, with no check between them.
                /// </summary>
                public String LiableSec44ABflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJson> AuditDetails { get; set; }

                public String LiableAnyOthThnINTActflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJson> LiableAnyOthThnINTActDetails { get; set; }

                /// <summary>
                /// The five lists from here down follow one rule: null drops the key, and an empty
                /// list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentJson> AuthorFounderDtls5percent { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentNonIndJson> AuthorFounderDtls5percentNonInd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionUs13_3bDtlsJson> ContributionUs13_3bDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionHUFDtlsJson> ContributionHUFDtls { get; set; }

                public partial class OtherDetailsFor7Json
                {
                    /// <summary>
                    /// No attribute, so OtherDetailsUs2_15 is written as null whenever
                    /// OtherDetailsFor7 is set but this member is not.
                    /// </summary>
                    public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }

                    public partial class OtherDetailsUs2_15Json
                    {
                        public String CharitablePurposeOfGeneralPublic { get; set; }
                        public String ActivityNature2_15 { get; set; }
                        /// <summary>
                        /// A double with no guard, so an unset value is written as 0.0 and any
                        /// fractional percentage goes out as assigned.
                        /// </summary>
                        public double PercntNatureOfTrade { get; set; }
                    }

                    /// <summary>
                    /// ChangeInActivitiesDuringYr and DateOfChange are each dropped when null or
                    /// empty by their own check, so a DateOfChange can be written without the
                    /// change flag.
                    /// </summary>
                    public String ChangeInActivitiesDuringYr { get; set; }
                    public bool ShouldSerializeChangeInActivitiesDuringYr()
                    {
                        if (String.IsNullOrEmpty(ChangeInActivitiesDuringYr))
                            return false;
                        else
                            return true;
                    }
                    public String DateOfChange { get; set; }
                    public bool ShouldSerializeDateOfChange()
                    {
                        if (String.IsNullOrEmpty(DateOfChange))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// FreshRegSec12A and FreshRegGrantedUs12AA are always written. Only
                    /// DateOfFreshReg below is optional.
                    /// </summary>
                    public String FreshRegSec12A { get; set; }
                    public String FreshRegGrantedUs12AA { get; set; }
                    public String DateOfFreshReg { get; set; }
                    public bool ShouldSerializeDateOfFreshReg()
                    {
                        if (String.IsNullOrEmpty(DateOfFreshReg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Dropped when null, like the other optional objects in this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFCJson OtherDetailsFC { get; set; }

                    /// <summary>
                    /// FirstReturnFlag and ProvisionsSec1310Applcbl have no guard and are written
                    /// even when null.
                    /// </summary>
                    public String FirstReturnFlag { get; set; }
                    public String ProvisionsSec1310Applcbl { get; set; }
                }
            }
        }

    }
}
