/*
 * Models one ITR7 return as nested classes that Json.NET turns into JSON shaped as
 * {"ITR":{"ITR7":{...}}}, with each nested class becoming one JSON object. A caller fills the tree
 * top-down, from the ITR wrapper through ITR7Json into the part and schedule objects, and then
 * serializes it. What gets written is decided per property in two ways. A property-level
 * NullValueHandling.Ignore drops a null object or list. A public ShouldSerializeX method, which
 * Json.NET finds by name, drops a property when it returns false; in this file that happens for an
 * empty string or a zero number. Reading JSON back skips those methods, so missing keys come back
 * as null or 0.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_22MainJson
    {
        /// <summary>
        /// Outermost JSON key. With no PropertyName set on any attribute here, keys follow the C#
        /// property names unless the serializer's contract resolver renames them.
        /// </summary>
        public ITRJson ITR { get; set; }
        public class ITRJson
        {
            /// <summary>
            /// Sole child of the ITR wrapper. Every return section hangs off this one object.
            /// </summary>
            public ITR7Json ITR7 { get; set; }
        }
        public partial class ITR7Json
        {
            /// <summary>
            /// CreationInfo, Form_ITR7, PartA_GEN1, PartA_GEN2, PARTA_BS, PartB_TTI and
            /// Verification carry no NullValueHandling attribute. A null here is handled by the
            /// serializer's own settings, while every attributed section below is left out entirely
            /// when null.
            /// </summary>
            public CreationInfoJson CreationInfo { get; set; }
            public Form_ITR7Json Form_ITR7 { get; set; }
            public PartA_GEN1Json PartA_GEN1 { get; set; }
            public PartA_GEN2Json PartA_GEN2 { get; set; }
            /// <summary>
            /// Each schedule with this attribute is optional. Leaving it null removes the key from
            /// the output rather than writing "ITRScheduleI": null.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITRScheduleIJson ITRScheduleI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITRScheduleDJson ITRScheduleD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITRScheduleJJson ITRScheduleJ { get; set; }
            /// <summary>
            /// Unlike the schedules around it, the balance-sheet section has no Ignore attribute. A
            /// null value falls back to the serializer-wide null handling.
            /// </summary>
            public PARTA_BSJson PARTA_BS { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleLAJson ScheduleLA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleETJson ScheduleET { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleVCJson ScheduleVC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleAIJson ScheduleAI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleERJson ScheduleER { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleECJson ScheduleEC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IJson ScheduleIE_I { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IIJson ScheduleIE_II { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IIIJson ScheduleIE_III { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IVJson ScheduleIE_IV { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleHPJson ScheduleHP { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleCGJson ScheduleCG { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleOSJson ScheduleOS { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleOAJson ScheduleOA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public CorpScheduleBPJson CorpScheduleBP { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleCYLAJson ScheduleCYLA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public SchedulePTIJson SchedulePTI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleSIJson ScheduleSI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule115TDJson Schedule115TD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleFSIJson ScheduleFSI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleTR1Json ScheduleTR1 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.ScheduleFAJson ScheduleFA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.ScheduleSHJson ScheduleSH { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.PartB_TIJson PartB_TI { get; set; }
            /// <summary>
            /// PartB_TTI sits between two attributed properties but has none itself, so it follows
            /// the serializer-wide null handling.
            /// </summary>
            public ITR7_22MainJson.PartB_TTIJson PartB_TTI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.PartB_TI2Json PartB_TI2 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.ScheduleITJson ScheduleIT { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.ScheduleTDS2Json ScheduleTDS2 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.ScheduleTDS3Json ScheduleTDS3 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITR7_22MainJson.ScheduleTCSJson ScheduleTCS { get; set; }
            public ITR7_22MainJson.VerificationJson Verification { get; set; }
            /// <summary>
            /// Every member is a plain string with no ShouldSerialize method. All six keys are
            /// written on each serialization, and null ones are subject to the serializer's null
            /// setting.
            /// </summary>
            public class CreationInfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }
            /// <summary>
            /// Five unconditional string properties that identify the form. None of them is
            /// filtered, so each appears in the output whatever its value.
            /// </summary>
            public class Form_ITR7Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            /// <summary>
            /// The first general-information block. It holds the organisation identity, a project
            /// flag with its optional list, two optional registration lists and the filing status.
            /// </summary>
            public class PartA_GEN1Json
            {
                public OrgFirmInfoJson OrgFirmInfo { get; set; }
                public string ProjectOrInstDtlsFlg { get; set; }
                /// <summary>
                /// Json.NET pairs this method with ProjectOrInstDtlsFlg by name and omits the flag
                /// when it returns false. Renaming the property without renaming the method
                /// silently disables the filter. Both null and "" make it return false.
                /// </summary>
                public bool ShouldSerializeProjectOrInstDtlsFlg()
                {
                    return
                        (!string.IsNullOrEmpty(ProjectOrInstDtlsFlg)); 
                }
                /// <summary>
                /// Ignore only drops a null list. An empty list is still written as [], so a caller
                /// wanting the key gone must leave the list null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ProjectOrInstDtlsJson> ProjectOrInstDtls { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<RegApprUnderITADtlsJson> RegApprUnderITADtls { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<RegApprUnderOthITADtlsJson> RegApprUnderOthITADtls { get; set; }
                public FilingStatusJson FilingStatus { get; set; }

                /// <summary>
                /// Identity block for the assessee. Name and Address are objects, and the remaining
                /// members are strings written unconditionally, except SubStatus.
                /// </summary>
                public class OrgFirmInfoJson
                {
                    public AssesseeNameJson AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public AddressJson Address { get; set; }
                    public string DateOFFormOrIncorp { get; set; }
                    public string StatusOrCompanyType { get; set; }
                    public string SubStatus { get; set; }
                    /// <summary>
                    /// Omits SubStatus for null or "". Any non-empty value, including whitespace,
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializeSubStatus()
                    {
                        return
                            (!string.IsNullOrEmpty(SubStatus));
                    }
                    public string ReturnFurnishedSec { get; set; }
                    public string SecExemptionClaimed { get; set; }

                    public class AssesseeNameJson
                    {
                        public string SurNameOrOrgName { get; set; }
                    }
                    /// <summary>
                    /// Address properties use three different rules. Some are always written, some
                    /// are dropped when empty or zero, and the free-text ones depend on
                    /// Shared.IsValidText.
                    /// </summary>
                    public class AddressJson
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// ResidenceNo is tested only by Shared.IsValidText, with no separate
                        /// emptiness check. What happens for null or empty therefore rests entirely
                        /// on that helper.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            return
                                (Shared.IsValidText(ResidenceNo));
                        }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// The &amp;&amp; short-circuits, so Shared.IsValidText is called only with
                        /// a non-empty string. A null or "" ResidenceName is dropped before the
                        /// helper runs.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            return
                                (!string.IsNullOrEmpty(ResidenceName) &&
                                 Shared.IsValidText(ResidenceName));
                        }
                        /// <summary>
                        /// Same two-stage test as ResidenceName: empty values are rejected first,
                        /// then the helper decides.
                        /// </summary>
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            return
                                (!string.IsNullOrEmpty(RoadOrStreet) &&
                                 Shared.IsValidText(RoadOrStreet));
                        }
                        /// <summary>
                        /// Like ResidenceNo, LocalityOrArea relies on Shared.IsValidText alone.
                        /// </summary>
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            return
                                (Shared.IsValidText(LocalityOrArea));
                        }
                        /// <summary>
                        /// City and state have no ShouldSerialize method, so they are always
                        /// written; a null one goes through the serializer's null setting.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public bool ShouldSerializeCountryCode()
                        {
                            return
                                (!string.IsNullOrEmpty(CountryCode));
                        }
                        /// <summary>
                        /// PinCode is an int, so an unset value reads as 0. The method below writes
                        /// 560001 but omits 0 entirely, and a missing key deserializes back to 0.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            return
                                (PinCode != 0);
                        }
                        /// <summary>
                        /// ZipCode is dropped when null or "". It is tested independently of
                        /// PinCode, so both or neither may appear.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            return
                                (!string.IsNullOrEmpty(ZipCode));
                        }
                        /// <summary>
                        /// A null Phone removes the whole phone object. A non-null one is written
                        /// with both of its members.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        /// <summary>
                        /// Fax uses the same zero-means-absent rule as PinCode. Fax = 0 produces no
                        /// key, any other value is written.
                        /// </summary>
                        public long Fax { get; set; }
                        public bool ShouldSerializeFax()
                        {
                            return
                                (Fax != 0);
                        }
                        /// <summary>
                        /// CountryCodeMobile and MobileNo have no filter. An unset primary mobile
                        /// is written as 0, unlike the secondary pair below.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary country code and number are filtered separately. Setting
                        /// MobileNoSec but leaving CountryCodeMobileNoSec at 0 writes only the
                        /// number.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            return
                                (CountryCodeMobileNoSec != 0);
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            return
                                (MobileNoSec != 0);
                        }
                        /// <summary>
                        /// The primary email is always written. The secondary one is dropped when
                        /// null or "".
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            return
                                (!string.IsNullOrEmpty(EmailAddressSecondary));
                        }

                        /// <summary>
                        /// Both members are numeric and unfiltered. Once a PhoneJson exists,
                        /// STDcode and PhoneNo are written even when 0.
                        /// </summary>
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                    }
                }

                /// <summary>
                /// One entry of the ProjectOrInstDtls list, with three unconditional strings.
                /// </summary>
                public class ProjectOrInstDtlsJson
                {
                    public string NameOfProjectOrInst { get; set; }
                    public string ActivityNature { get; set; }
                    public string ClassificationCode { get; set; }
                }

                /// <summary>
                /// One registration entry. All fields except EffectiveDate are written regardless
                /// of value.
                /// </summary>
                public class RegApprUnderITADtlsJson
                {
                    public string SectionRegistered { get; set; }
                    public string RegSecExmpClaimed { get; set; }
                    public string RegApprovalDate { get; set; }
                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }
                    public string EffectiveDate { get; set; }
                    /// <summary>
                    /// EffectiveDate is written only when non-empty. The string is passed through
                    /// as is, with no date parsing or format check here.
                    /// </summary>
                    public bool ShouldSerializeEffectiveDate()
                    {
                        return
                            (!string.IsNullOrEmpty(EffectiveDate));
                    }
                }

                /// <summary>
                /// One registration entry for another law. OtherLawDesc and EffectiveDate are the
                /// only conditional fields.
                /// </summary>
                public class RegApprUnderOthITADtlsJson
                {
                    public string LawRegistered { get; set; }
                    public string OtherLawDesc { get; set; }
                    /// <summary>
                    /// OtherLawDesc is omitted when null or "", whatever LawRegistered holds; the
                    /// two are not checked against each other.
                    /// </summary>
                    public bool ShouldSerializeOtherLawDesc()
                    {
                        return
                            (!string.IsNullOrEmpty(OtherLawDesc));
                    }
                    public string RegApprDate { get; set; }
                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }
                    public string EffectiveDate { get; set; }
                    public bool ShouldSerializeEffectiveDate()
                    {
                        return
                            (!string.IsNullOrEmpty(EffectiveDate));
                    }
                }

                /// <summary>
                /// Filing details. Most optional items are strings dropped when empty, ReceiptNo is
                /// dropped when 0, and the flag-and-detail pairs rely on null objects.
                /// </summary>
                public class FilingStatusJson
                {
                    /// <summary>
                    /// ReturnFileSec has no attribute, so a null object follows the serializer's
                    /// null setting. A non-null one always writes its IncomeTaxSec.
                    /// </summary>
                    public ReturnFileSecJson ReturnFileSec { get; set; }
                    public long ReceiptNo { get; set; }
                    /// <summary>
                    /// ReceiptNo is a long. The value 0 counts as "no receipt" and is omitted,
                    /// while any other number is written.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo()
                    {
                        return
                            (ReceiptNo != 0);
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        return
                            (!string.IsNullOrEmpty(OrigRetFiledDate));
                    }
                    /// <summary>
                    /// The notice number and notice date are filtered independently, so one may be
                    /// written without the other.
                    /// </summary>
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        return
                            (!string.IsNullOrEmpty(UniqueNumNoticeUs));
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        return
                            (!string.IsNullOrEmpty(NoticeDateUnderSec));
                    }
                    /// <summary>
                    /// ResidentialStatus has no filter and is always present in the output.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string ClaimUS9090A91Flg { get; set; }
                    public bool ShouldSerializeClaimUS9090A91Flg()
                    {
                        return
                            (!string.IsNullOrEmpty(ClaimUS9090A91Flg));
                    }
                    /// <summary>
                    /// AsseseeRepFlg is omitted when empty, and AssesseeRep below is omitted when
                    /// null. Nothing in this class ties the flag to the object, so the caller keeps
                    /// them consistent.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }
                    public bool ShouldSerializeAsseseeRepFlg()
                    {
                        return
                            (!string.IsNullOrEmpty(AsseseeRepFlg));
                    }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// Unlike AsseseeRepFlg, PartnerInFirmFlg and HeldUnlistedEqShrPrYrFlg have no
                    /// ShouldSerialize method and are always written. Their detail objects are
                    /// still dropped when null.
                    /// </summary>
                    public string PartnerInFirmFlg { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public PartnerInFirmJson PartnerInFirm { get; set; }
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    public class ReturnFileSecJson
                    {
                        /// <summary>
                        /// IncomeTaxSec is an int with no filter, so an unset section number is
                        /// written as 0.
                        /// </summary>
                        public int IncomeTaxSec { get; set; }
                    }

                    /// <summary>
                    /// Representative details. Name, capacity and address are always written, while
                    /// PAN and Aadhaar are dropped when null or "".
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public bool ShouldSerializeRepPAN()
                        {
                            return
                                (!string.IsNullOrEmpty(RepPAN));
                        }
                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            return
                                (!string.IsNullOrEmpty(RepAadhaar));
                        }
                    }

                    public class PartnerInFirmJson
                    {
                        /// <summary>
                        /// The wrapped list has no Ignore attribute. Once PartnerInFirm is
                        /// non-null, a null list is left to the serializer's null setting, and an
                        /// empty one is written as [].
                        /// </summary>
                        public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }

                        public class PartnerInFirmDtlsJson
                        {
                            public string NameOfFirm { get; set; }
                            public string PAN { get; set; }
                        }
                    }
                    public class HeldUnlistedEqShrPrYrJson
                    {
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        /// <summary>
                        /// One shareholding row. Opening and closing balances are always written,
                        /// while movement and price figures are dropped when 0. With no shares
                        /// acquired or transferred, only the name, type, PAN and the four balance
                        /// values remain.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            /// <summary>
                            /// PAN is dropped when null or "", so a company row may appear without
                            /// a PAN key.
                            /// </summary>
                            public bool ShouldSerializePAN()
                            {
                                return
                                    (!string.IsNullOrEmpty(PAN));
                            }
                            /// <summary>
                            /// Opening balance count and cost have no filter, so a holding that
                            /// starts at zero is still written with 0 and 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public long OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            /// <summary>
                            /// Acquisition count, face value, issue price and purchase price each
                            /// use their own != 0 test. One of them can be written while another is
                            /// omitted.
                            /// </summary>
                            public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                            {
                                return
                                    (ShrAcqDurYrNumberOfShares != 0);
                            }
                            public long FaceValuePerShare { get; set; }
                            public bool ShouldSerializeFaceValuePerShare()
                            {
                                return
                                    (FaceValuePerShare != 0);
                            }
                            public long IssuePricePerShare { get; set; }
                            public bool ShouldSerializeIssuePricePerShare()
                            {
                                return
                                    (IssuePricePerShare != 0);
                            }
                            public long PurchasePricePerShare { get; set; }
                            public bool ShouldSerializePurchasePricePerShare()
                            {
                                return
                                    (PurchasePricePerShare != 0);
                            }
                            /// <summary>
                            /// Transfer count and sale consideration are also tested separately, so
                            /// a non-zero consideration with a zero share count writes only the
                            /// consideration.
                            /// </summary>
                            public long ShrTrnfNumberOfShares { get; set; }
                            public bool ShouldSerializeShrTrnfNumberOfShares()
                            {
                                return
                                    (ShrTrnfNumberOfShares != 0);
                            }
                            public long ShrTrnfSaleConsideration { get; set; }
                            public bool ShouldSerializeShrTrnfSaleConsideration()
                            {
                                return
                                    (ShrTrnfSaleConsideration != 0);
                            }
                            /// <summary>
                            /// Closing balances, like the opening ones, are unconditional. Nothing
                            /// here checks that opening plus acquired minus transferred equals
                            /// closing.
                            /// </summary>
                            public long ClsngBalNumberOfShares { get; set; }
                            public long ClsngBalCostOfAcquisition { get; set; }
                        }
                    }
                }
            }

            public partial class PartA_GEN2Json
            {
                /// <summary>
                /// The whole OtherDetailsFor7 block is optional. When null the key is absent, and
                /// its nested rules never run.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OtherDetailsFor7Json OtherDetailsFor7 { get; set; }
                public partial class OtherDetailsFor7Json
                {
                    /// <summary>
                    /// OtherDetailsUs2_15 has no attribute, so once the parent block exists a null
                    /// value here follows the serializer's null setting.
                    /// </summary>
                    public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }
                    public string ChangeInActivitiesDuringYr { get; set; }
                    /// <summary>
                    /// The activity-change answer and its date are filtered independently, so a
                    /// date can be written without the answer or the other way round.
                    /// </summary>
                    public bool ShouldSerializeChangeInActivitiesDuringYr()
                    {
                        return
                            (!string.IsNullOrEmpty(ChangeInActivitiesDuringYr));
                    }
                    public string DateOfChange { get; set; }
                    public bool ShouldSerializeDateOfChange()
                    {
                        return
                            (!string.IsNullOrEmpty(DateOfChange));
                    }
                    /// <summary>
                    /// Both fresh-registration strings are always written. Only DateOfFreshReg is
                    /// dropped when empty.
                    /// </summary>
                    public string FreshRegSec12A { get; set; }
                    public string FreshRegGrantedUs12AA { get; set; }
                    public string DateOfFreshReg { get; set; }
                    public bool ShouldSerializeDateOfFreshReg()
                    {
                        return
                            (!string.IsNullOrEmpty(DateOfFreshReg));
                    }
                    /// <summary>
                    /// Foreign-contribution details are omitted entirely when null. A non-null
                    /// object always writes RegUnForeignContribution and DateOfRegistration.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OtherDetailsFCJson OtherDetailsFC { get; set; }
                    /// <summary>
                    /// MarginalRateUs164 and FirstReturnFlag are unfiltered strings, written on
                    /// every serialization.
                    /// </summary>
                    public string MarginalRateUs164 { get; set; }
                    public string FirstReturnFlag { get; set; }
                    public class OtherDetailsUs2_15Json
                    {
                        public string CharitablePurposeOfGeneralPublic { get; set; }
                        public string ActivityNature2_15 { get; set; }
                        /// <summary>
                        /// The percentages are doubles compared exactly with 0d. Both 0.0 and -0.0
                        /// are omitted, but any non-zero value such as 0.01 is written.
                        /// </summary>
                        public double PercntNatureOfTrade { get; set; }
                        public bool ShouldSerializePercntNatureOfTrade()
                        {
                            return
                                (PercntNatureOfTrade != 0d);
                        }
                        public string ActivityRendering2_15 { get; set; }
                        public double PercntAnyTrade { get; set; }
                        public bool ShouldSerializePercntAnyTrade()
                        {
                            return
                                (PercntAnyTrade != 0d);
                        }
                        /// <summary>
                        /// The receipts list is dropped only when null. An empty list still
                        /// produces [].
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }

                        /// <summary>
                        /// Each row pairs an institution name with a whole-number receipts total.
                        /// Both are written even when the total is 0.
                        /// </summary>
                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }
                            public long AggregateAnnualReceipts { get; set; }
                        }
                    }
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        public bool ShouldSerializeApprovalNo()
                        {
                            return
                                (!string.IsNullOrEmpty(ApprovalNo));
                        }
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval()
                        {
                            return
                                (!string.IsNullOrEmpty(DateOfApproval));
                        }
                    }
                    public partial class OtherDetailsFCJson
                    {
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        /// <summary>
                        /// RegistrationNo is omitted when null or "", independently of the
                        /// RegUnForeignContribution answer.
                        /// </summary>
                        public bool ShouldSerializeRegistrationNo()
                        {
                            return
                                (!string.IsNullOrEmpty(RegistrationNo));
                        }
                        /// <summary>
                        /// DateOfRegistration has no filter, so it is written even when the
                        /// registration number is omitted.
                        /// </summary>
                        public string DateOfRegistration { get; set; }
                    }
                }
                /// <summary>
                /// LiableSec44ABflg and LiableAnyOthThnINTActflg are always written. Their detail
                /// lists are dropped only when null, not when empty.
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditDetailsJson> AuditDetails { get; set; }
                public string LiableAnyOthThnINTActflg { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJson> LiableAnyOthThnINTActDetails { get; set; }
                /// <summary>
                /// The remaining member and contribution lists are all optional: each disappears
                /// when null and is written as [] when empty.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentJson> AuthorFounderDtls5percent { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentNonIndJson> AuthorFounderDtls5percentNonInd { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ContributionUs13_3bDtlsJson> ContributionUs13_3bDtls { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ContributionHUFDtlsJson> ContributionHUFDtls { get; set; }
            }
        }
    }
}
