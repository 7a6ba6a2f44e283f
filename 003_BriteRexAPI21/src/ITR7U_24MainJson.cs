/*
 * Defines the object model that Newtonsoft.Json serializes into, and reads from, a nested ITR7
 * return document. The root holds ITR, which holds ITR7, which holds one property per part or
 * schedule, so by default the JSON nests as {"ITR":{"ITR7":{...}}}. Most members are plain data;
 * output is shaped by two Json.NET mechanisms that only act when writing. NullValueHandling.Ignore
 * drops a property whose value is null. A public bool ShouldSerializeX() method is called for
 * property X, which is written only if it returns true. An absent property read back stays at its
 * default, null or 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7U_24MainJson
    {

        /// <summary>
        /// Outermost property of the document. Serialize an ITR7U_24MainJson instance so the ITR
        /// and ITR7 levels appear in the output.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Adds the single ITR7 nesting level between the root object and the return body.
        /// </summary>
        public class ITRJson
        {
            public ITR7Json ITR7 { get; set; }
        }

        public partial class ITR7Json
        {
            /// <summary>
            /// The header members CreationInfo, Form_ITR7, PartA_GEN1, PartA_GEN2 and PartA_139_8A
            /// have no attribute. Whether a null one is written as null or left out follows the
            /// serializer's settings.
            /// </summary>
            public CreationInfoJson CreationInfo { get; set; }
            public Form_ITR7Json Form_ITR7 { get; set; }
            public PartA_GEN1Json PartA_GEN1 { get; set; }
            public PartA_GEN2Json PartA_GEN2 { get; set; }
            public PartA_139_8AJson PartA_139_8A { get; set; }

            /// <summary>
            /// Every schedule carrying this attribute is left out of the output while null. Only
            /// the schedules a caller assigns appear in the JSON, and a null read from JSON leaves
            /// the property unassigned.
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
            /// Unlike the parts around it, PartB_TTI has no NullValueHandling attribute. A null
            /// value here follows the serializer's settings instead of being dropped.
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
            /// The JSON key contains a hyphen, which a C# identifier cannot. This attribute maps
            /// the key to the underscore-named property in both directions; renaming the property
            /// keeps the key.
            /// </summary>
            [JsonProperty("PartB-ATI")]
            public PartB_ATIJson PartB_ATI { get; set; }

            /// <summary>
            /// Verification has no attribute either, so its null handling also follows the
            /// serializer's settings.
            /// </summary>
            public VerificationJson Verification { get; set; }

            /// <summary>
            /// All header values are strings passed through unchanged. No field here is parsed,
            /// formatted or checked, so the caller supplies each value in its final text form.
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
            /// Identifies the form and its versions with plain strings. Nothing in this class
            /// checks them against each other.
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
            /// First general part. Its three detail lists are dropped when null, while OrgFirmInfo
            /// and FilingStatus carry no attribute.
            /// </summary>
            public class PartA_GEN1Json
            {
                public OrgFirmInfoJson OrgFirmInfo { get; set; }

                public string ProjectOrInstDtlsFlg { get; set; }
                /// <summary>
                /// Json.NET finds this method by its name, ShouldSerialize plus the property name.
                /// It writes ProjectOrInstDtlsFlg only when this returns true, so both null and ""
                /// leave the key out. Renaming the property without renaming the method silently
                /// breaks the link.
                /// </summary>
                public bool ShouldSerializeProjectOrInstDtlsFlg()
                {
                    if (string.IsNullOrEmpty(ProjectOrInstDtlsFlg))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// NullValueHandling only tests for null. An empty list that was assigned is still
                /// written as [], so a caller wanting the key absent must leave the list null.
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
                    public string PAN { get; set; }
                    public AddressJson Address { get; set; }

                    /// <summary>
                    /// Dates throughout this model are strings. Whatever format the caller stores
                    /// is exactly what is written.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string StatusOrCompanyType { get; set; }

                    public string SubStatus { get; set; }
                    /// <summary>
                    /// Both null and "" leave SubStatus out. The other OrgFirmInfo strings are
                    /// written as they are.
                    /// </summary>
                    public bool ShouldSerializeSubStatus()
                    {
                        if (string.IsNullOrEmpty(SubStatus))
                            return false;
                        else
                            return true;
                    }

                    public string ReturnFurnishedSec { get; set; }
                    public string SecExemptionClaimed { get; set; }

                    public class AssesseeNameJson
                    {
                        public string SurNameOrOrgName { get; set; }
                    }

                    /// <summary>
                    /// Address mixes three omission rules. Some strings are dropped when empty,
                    /// some depend on Shared.IsValidText, and numeric fields are dropped when 0.
                    /// CityOrTownOrDistrict, StateCode, EmailAddress, CountryCodeMobile and
                    /// MobileNo have no rule at all.
                    /// </summary>
                    public class AddressJson
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Unlike ResidenceName, this makes no null-or-empty test first. Whether
                        /// ResidenceNo is written, including for null or "", rests entirely on what
                        /// Shared.IsValidText returns.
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
                        /// Checks cheapest first. "" or null returns false without calling
                        /// Shared.IsValidText. Any other text is written only if IsValidText
                        /// accepts it, so a non-empty value can still be dropped.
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
                        /// <summary>
                        /// Same two-step rule as ResidenceName: empty is dropped at once, otherwise
                        /// Shared.IsValidText decides.
                        /// </summary>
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
                        /// Same single-step rule as ResidenceNo. Shared.IsValidText alone decides,
                        /// with no separate empty check.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// City and state have no ShouldSerialize method, so they are always
                        /// emitted, even when null or empty.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Left out when null or "", so a caller that never sets it gets no key.
                        /// </summary>
                        public bool ShouldSerializeCountryCode()
                        {
                            if (string.IsNullOrEmpty(CountryCode))
                                return false;
                            else
                                return true;
                        }

                        public int PinCode { get; set; }
                        /// <summary>
                        /// An int cannot be null, so 0 stands for "not given". PinCode 0 returns
                        /// false and the key is omitted; a PinCode such as 110001 returns true and
                        /// is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Written only when non-empty. PinCode and ZipCode are tested
                        /// independently, so both, one or neither can appear.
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
                        /// Omitted while null. Once a PhoneJson is assigned, both of its numbers
                        /// are written even if they are 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public long Fax { get; set; }
                        /// <summary>
                        /// Fax is a long with 0 meaning absent; any non-zero number, negative
                        /// included, is written.
                        /// </summary>
                        public bool ShouldSerializeFax()
                        {
                            if (Fax != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The primary mobile pair has no ShouldSerialize method. Both are always
                        /// written, and a caller that leaves them unset emits 0 for each.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }

                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary country code and number each check only themselves against
                        /// 0. Setting just one writes just that one key.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec != 0)
                                return true;
                            else
                                return false;
                        }
                        public long MobileNoSec { get; set; }
                        /// <summary>
                        /// Zero is the absent marker here too; a value left unset emits nothing.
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
                        /// EmailAddress is always written, but the secondary address is dropped
                        /// when null or "".
                        /// </summary>
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Both numbers are value types without ShouldSerialize methods. When a
                        /// Phone object is present, an unset STDcode or PhoneNo is written as 0.
                        /// </summary>
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                    }
                }


                /// <summary>
                /// One row per listed project or institution. All three strings are always written
                /// for each row.
                /// </summary>
                public class ProjectOrInstDtlsJson
                {
                    public string NameOfProjectOrInst { get; set; }
                    public string ActivityNature { get; set; }
                    public string ClassificationCode { get; set; }
                }

                /// <summary>
                /// One row per registration or approval. Every field but EffectiveDate is always
                /// written.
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
                    /// Dropped when null or "", so rows without an effective date carry no key for
                    /// it.
                    /// </summary>
                    public bool ShouldSerializeEffectiveDate()
                    {
                        if (string.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// Same shape as the previous row type but keyed by LawRegistered. OtherLawDesc and
                /// EffectiveDate are optional.
                /// </summary>
                public class RegApprUnderOthITADtlsJson
                {
                    public string LawRegistered { get; set; }
                    public string OtherLawDesc { get; set; }
                    /// <summary>
                    /// Written only when non-empty. Nothing here ties it to the value of
                    /// LawRegistered.
                    /// </summary>
                    public bool ShouldSerializeOtherLawDesc()
                    {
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
                /// Filing details. Numeric and string fields are each dropped on their own zero or
                /// empty test, while ResidentialStatus and the partner and shareholding flags are
                /// always written.
                /// </summary>
                public class FilingStatusJson
                {
                    public ReturnFileSecJson ReturnFileSec { get; set; }
                    public long ReceiptNo { get; set; }
                    /// <summary>
                    /// A long 0 means no receipt number, so the key is omitted until a non-zero
                    /// value is assigned.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                            return true;
                        else
                            return false;
                    }
                    public string OrigRetFiledDate { get; set; }
                    /// <summary>
                    /// Omitted when null or "". No check links it to ReceiptNo or to ReturnFileSec.
                    /// </summary>
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else
                            return true;
                    }

                    public string UniqueNumNoticeUs { get; set; }
                    /// <summary>
                    /// The notice number and notice date below are tested separately. One can be
                    /// written without the other.
                    /// </summary>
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
                    /// Always written, even when null or empty, because no ShouldSerialize method
                    /// exists for it.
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

                    /// <summary>
                    /// The flag is dropped when empty, and AssesseeRep is dropped when null. The
                    /// code does not require that the two agree.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }
                    public bool ShouldSerializeAsseseeRepFlg()
                    {
                        if (string.IsNullOrEmpty(AsseseeRepFlg))
                            return false;
                        else
                            return true;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    /// <summary>
                    /// Always written, unlike PartnerInFirm, which is skipped while null.
                    /// </summary>
                    public string PartnerInFirmFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartnerInFirmJson PartnerInFirm { get; set; }

                    /// <summary>
                    /// Same pattern: the flag is always emitted, and the detail object only when
                    /// assigned.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    /// <summary>
                    /// Skipped while null. Inside, both fields are further dropped when empty, so
                    /// an assigned but blank LEIDtlsJSon is written as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJSon LEIDtls { get; set; }
                    public class LEIDtlsJSon
                    {
                        public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            else
                                return true;
                        }

                        public string ValidUptoDate { get; set; }

                        /// <summary>
                        /// Tested separately from LEINumber, so a date can appear with no number.
                        /// </summary>
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// IncomeTaxSec is an int with no ShouldSerialize method, so an unset value is
                    /// written as 0.
                    /// </summary>
                    public class ReturnFileSecJson
                    {
                        public int IncomeTaxSec { get; set; }
                    }

                    /// <summary>
                    /// Name, capacity and address are always written; the two identifiers are
                    /// optional.
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }

                        public string RepPAN { get; set; }
                        /// <summary>
                        /// RepPAN and RepAadhaar are each dropped when null or "". Either, both or
                        /// neither may be emitted.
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
                    /// The list carries no NullValueHandling attribute. If an assigned
                    /// PartnerInFirmJson has a null list, the serializer's settings decide whether
                    /// it is written.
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

                    public class HeldUnlistedEqShrPrYrJson
                    {
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        /// <summary>
                        /// One shareholding row. Opening and closing balances are always written,
                        /// even as 0. Movement and price fields are dropped when 0, so a row with
                        /// no activity during the year holds only names, type and balances.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }

                            public string PAN { get; set; }
                            /// <summary>
                            /// PAN is optional per row and left out when null or "".
                            /// </summary>
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else
                                    return true;
                            }

                            public long OpngBalNumberOfShares { get; set; }
                            public long OpngBalCostOfAcquisition { get; set; }

                            public long ShrAcqDurYrNumberOfShares { get; set; }

                            /// <summary>
                            /// Example: ShrAcqDurYrNumberOfShares 0 omits the key. A value of 500
                            /// writes it, and the paired price fields below are then decided one by
                            /// one on their own non-zero values.
                            /// </summary>
                            public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                            {
                                if (ShrAcqDurYrNumberOfShares != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public long FaceValuePerShare { get; set; }

                            /// <summary>
                            /// Face value, issue price and purchase price are separate longs, each
                            /// written only when non-zero.
                            /// </summary>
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

                            /// <summary>
                            /// The transfer count and sale consideration are tested independently.
                            /// A count of 0 with a non-zero consideration still writes the
                            /// consideration.
                            /// </summary>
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

                            /// <summary>
                            /// The closing balance fields have no ShouldSerialize methods, so they
                            /// are written for every row.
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
                /// Second general part. OtherDetailsFor7 and each detail list are dropped while
                /// null; the two liability flags are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherDetailsFor7Json OtherDetailsFor7 { get; set; }

                /// <summary>
                /// Always written, whether or not AuditDetails is assigned.
                /// </summary>
                public string LiableSec44ABflg { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJson> AuditDetails { get; set; }

                /// <summary>
                /// Also always written; its detail list below is dropped only when null.
                /// </summary>
                public string LiableAnyOthThnINTActflg { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJson> LiableAnyOthThnINTActDetails { get; set; }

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
                    /// No attribute, so a null OtherDetailsUs2_15 follows the serializer's
                    /// settings.
                    /// </summary>
                    public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }
                    public string ChangeInActivitiesDuringYr { get; set; }

                    /// <summary>
                    /// The ShouldSerialize convention applies again: both null and "" leave the key
                    /// out.
                    /// </summary>
                    public bool ShouldSerializeChangeInActivitiesDuringYr()
                    {
                        if (string.IsNullOrEmpty(ChangeInActivitiesDuringYr))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Checked independently of ChangeInActivitiesDuringYr, so a date can be
                    /// written alone.
                    /// </summary>
                    public string DateOfChange { get; set; }
                    public bool ShouldSerializeDateOfChange()
                    {
                        if (string.IsNullOrEmpty(DateOfChange))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// These two strings use the attribute rather than a ShouldSerialize method. A
                    /// null value is dropped, but "" is still written as an empty string, unlike
                    /// the fields above.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegSec12A { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegGrantedUs12AA { get; set; }
                }
            }
        }
    }
}
