/*
 * Defines the object tree that Newtonsoft.Json reads and writes for an ITR-7 return document. The
 * root holds ITR, which holds ITR7, which carries the creation metadata, the form header, the Part
 * A general sections, many schedules, the Part B sections and the verification block. The classes
 * are plain property bags, and their nesting follows the nesting of the JSON objects. The only
 * logic is in the ShouldSerialize methods, which Json.NET finds by name and calls while writing,
 * so an empty string or a zero number drops its key from the output. Sections marked
 * NullValueHandling.Ignore are left out when null, while unmarked ones are written as JSON null
 * under default serializer settings.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7U_22MainJson
    {
        /// <summary>
        /// Root property, written under the key "ITR", so the output has the shape
        /// {"ITR":{"ITR7":{...}}}. If an input document lacks this key, deserializing it leaves the
        /// property null.
        /// </summary>
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Wrapper that adds one more level of nesting; its only member is the ITR7 object.
        /// </summary>
        public class ITRJson
        {
            public ITR7Json ITR7 { get; set; }
        }
        public partial class ITR7Json
        {
            /// <summary>
            /// CreationInfo, Form_ITR7, PartA_GEN1, PartA_GEN2 and PartA_139_8A carry no
            /// NullValueHandling attribute. Under default settings, a null one is written as "Key":
            /// null rather than left out.
            /// </summary>
            public CreationInfoJson CreationInfo { get; set; }
            public Form_ITR7Json Form_ITR7 { get; set; }
            public PartA_GEN1Json PartA_GEN1 { get; set; }
            public PartA_GEN2Json PartA_GEN2 { get; set; }
            public PartA_139_8AJson PartA_139_8A { get; set; }

            /// <summary>
            /// NullValueHandling.Ignore leaves this key out of the output when the property is
            /// null. On reading, a JSON null for this key is skipped instead of being assigned. The
            /// other schedule properties marked the same way behave alike.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleIJson ITRScheduleI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleDJson ITRScheduleD { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleJJson ITRScheduleJ { get; set; }

            /// <summary>
            /// PARTA_BS is not marked, so when unset it appears in the output as null rather than
            /// being left out.
            /// </summary>
            public PARTA_BSJson PARTA_BS { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleLAJson ScheduleLA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleETJson ScheduleET { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVCJson ScheduleVC { get; set; } 

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAIJson ScheduleAI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleERJson ScheduleER { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleECJson ScheduleEC { get; set; }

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
            public ScheduleFSIJson ScheduleFSI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTR1Json ScheduleTR1 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFAJson ScheduleFA { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSHJson ScheduleSH { get; set; }

            /// <summary>
            /// PartB_TI is dropped when null, but the PartB_TTI line after it has no attribute, so
            /// an unset PartB_TTI is written as null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TIJson PartB_TI { get; set; }
            public PartB_TTIJson PartB_TTI { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TI2Json PartB_TI2 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleITJson ScheduleIT { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS2Json ScheduleTDS2 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS3Json ScheduleTDS3 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTCSJson ScheduleTCS { get; set; }

            /// <summary>
            /// The attribute maps the hyphenated JSON key "PartB-ATI", which cannot be a C#
            /// identifier, to this property. Renaming the property does not change the key. There
            /// is no NullValueHandling here, so a null value is written as null.
            /// </summary>
            [JsonProperty("PartB-ATI")]
            public PartB_ATIJson PartB_ATI { get; set; }

            /// <summary>
            /// Verification has no attribute either, so it is written as null when unset.
            /// </summary>
            public VerificationJson Verification { get; set; }

            /// <summary>
            /// Every member here is a string with no ShouldSerialize gate. A null value is written
            /// as null and an empty value as "", so each key is always present.
            /// </summary>
            public class CreationInfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// The creation date is held as text, and no parsing or format check happens here;
                /// whatever string is set is written as it stands.
                /// </summary>
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                /// <summary>
                /// Digest is a plain string that is carried through unchanged; nothing in this
                /// model computes or checks it.
                /// </summary>
                public string Digest { get; set; }
            }
            /// <summary>
            /// Form header block; its five strings are ungated and are always written, even when
            /// null.
            /// </summary>
            public class Form_ITR7Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            public class PartA_GEN1Json
            {
                public OrgFirmInfoJson OrgFirmInfo { get; set; }
                /// <summary>
                /// This flag is paired with the ShouldSerialize method below it.
                /// </summary>
                public string ProjectOrInstDtlsFlg { get; set; }
                /// <summary>
                /// Json.NET looks for a public bool method named ShouldSerialize plus the property
                /// name and calls it before writing that property; returning false leaves the key
                /// out. For example, ProjectOrInstDtlsFlg "" or null is omitted, while "Y" is
                /// written. The method is used only when serializing, and renaming the property
                /// without renaming the method silently breaks the link.
                /// </summary>
                public bool ShouldSerializeProjectOrInstDtlsFlg()
                {
                    if (string.IsNullOrEmpty(ProjectOrInstDtlsFlg))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// A null list is dropped, but an empty list is still written as []. The same holds
                /// for the two registration lists below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ProjectOrInstDtlsJson> ProjectOrInstDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderITADtlsJson> RegApprUnderITADtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderOthITADtlsJson> RegApprUnderOthITADtls { get; set; }
                /// <summary>
                /// FilingStatus has no NullValueHandling attribute, so a null value is written as
                /// null.
                /// </summary>
                public FilingStatusJson FilingStatus { get; set; }
                public class OrgFirmInfoJson
                {
                    public AssesseeNameJson AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public AddressJson Address { get; set; }
                    /// <summary>
                    /// The date is kept as a string with no gate, so it is written even when empty.
                    /// StatusOrCompanyType behaves the same way.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string StatusOrCompanyType { get; set; }
                    public string SubStatus { get; set; }
                    /// <summary>
                    /// Only SubStatus is gated in this class; PAN, ReturnFurnishedSec and
                    /// SecExemptionClaimed are written whatever their value.
                    /// </summary>
                    public bool ShouldSerializeSubStatus()
                    {
                        if (String.IsNullOrEmpty(SubStatus))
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
                    /// Strings are gated on null or empty, while numbers use zero to mean "not
                    /// set", because int and long cannot be null.
                    /// </summary>
                    public class AddressJson
                    {
                        /// <summary>
                        /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict and StateCode have no
                        /// gate, so they always appear, as "" or null when unset.
                        /// </summary>
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else
                                return true;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else
                                return true;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public bool ShouldSerializeCountryCode()
                        {
                            if (string.IsNullOrEmpty(CountryCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Zero is the only way to mark PinCode as absent. PinCode 0 is omitted and
                        /// any nonzero value is written as a JSON number, so a genuine zero can
                        /// never be emitted.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// ZipCode and PinCode are gated separately, so both may appear or neither
                        /// may; nothing here requires exactly one of them.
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
                        /// A null Phone is dropped. A non-null Phone always writes both of its
                        /// fields, including zeros.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        /// <summary>
                        /// Fax is left out when it is 0.
                        /// </summary>
                        public long Fax { get; set; }
                        public bool ShouldSerializeFax()
                        {
                            if (Fax != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CountryCodeMobile and MobileNo have no gate, so they are written as 0
                        /// when never set.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// The secondary code and number are gated separately. For example, a
                        /// nonzero CountryCodeMobileNoSec with MobileNoSec 0 writes only the code.
                        /// </summary>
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
                        /// EmailAddress is always written; only the secondary address is dropped
                        /// when null or empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// STDcode and PhoneNo are ungated numbers, so an empty Phone object comes
                        /// out as {"STDcode":0,"PhoneNo":0}.
                        /// </summary>
                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Three ungated strings per list entry, each always written.
                /// </summary>
                public class ProjectOrInstDtlsJson
                {
                    public string NameOfProjectOrInst { get; set; }
                    public string ActivityNature { get; set; }
                    public string ClassificationCode { get; set; }
                }
                /// <summary>
                /// Only EffectiveDate is optional here; the section, claim, approval date, number
                /// and authority are written even when empty.
                /// </summary>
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
                        if (string.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// This class names its date RegApprDate, while the class above uses
                /// RegApprovalDate, so the two entry types produce different JSON keys.
                /// OtherLawDesc and EffectiveDate are dropped when empty.
                /// </summary>
                public class RegApprUnderOthITADtlsJson
                {
                    public string LawRegistered { get; set; }
                    public string OtherLawDesc { get; set; }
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
                public class FilingStatusJson
                {
                    public ReturnFileSecJson ReturnFileSec { get; set; }
                    /// <summary>
                    /// A zero ReceiptNo is omitted, so an unset receipt number never appears as 0.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                            return true;
                        else
                            return false;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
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
                    /// ResidentialStatus is ungated and is always written.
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
                    /// This flag and the AssesseeRep object are gated independently; nothing here
                    /// ties the flag's value to whether AssesseeRep is present.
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
                    /// The flag is ungated and is written even when null; the PartnerInFirm object
                    /// after it is dropped only when null.
                    /// </summary>
                    public string PartnerInFirmFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartnerInFirmJson PartnerInFirm { get; set; }
                    /// <summary>
                    /// Same pairing as above: an ungated flag, then an object that is omitted only
                    /// when null.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                    /// <summary>
                    /// IncomeTaxSec is an ungated int, so an unset section is written as 0.
                    /// </summary>
                    public class ReturnFileSecJson
                    {
                        public int IncomeTaxSec { get; set; }
                    }
                    /// <summary>
                    /// RepPAN and RepAadhaar are dropped when empty; RepName, RepCapacity and
                    /// RepAddress are always written.
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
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
                    public class PartnerInFirmJson
                    {
                        /// <summary>
                        /// This list has no NullValueHandling attribute, so inside a non-null
                        /// PartnerInFirm a null list is written as null rather than left out.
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
                        /// <summary>
                        /// Like the partner list, this inner list is written as null when unset
                        /// while its parent is present.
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
                            /// Opening and closing balances have no gate, so they are always
                            /// written, even as 0. The figures for the year between them are
                            /// dropped when zero. For example, an entry with 100 shares opening and
                            /// closing and nothing else set writes only the names, the PAN if any,
                            /// and the four balance fields. Amounts are long, so fractional values
                            /// cannot be held.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public long OpngBalCostOfAcquisition { get; set; }
                            public long ShrAcqDurYrNumberOfShares { get; set; }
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
                /// OtherDetailsFor7 is dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherDetailsFor7Json OtherDetailsFor7 { get; set; }
                /// <summary>
                /// The audit flag is always written; its AuditDetails list is dropped only when
                /// null, and an empty list still appears as [].
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJson> AuditDetails { get; set; }

                /// <summary>
                /// Same pattern: an ungated flag followed by a details list that is omitted only
                /// when null.
                /// </summary>
                public string LiableAnyOthThnINTActflg { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJson> LiableAnyOthThnINTActDetails { get; set; }

                /// <summary>
                /// Each of the following lists is dropped when null but written as [] when empty.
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
                    /// OtherDetailsUs2_15 has no attribute, so it is written as null when unset.
                    /// </summary>
                    public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }
                    public class OtherDetailsUs2_15Json
                    {
                        public string CharitablePurposeOfGeneralPublic { get; set; }
                        public string ActivityNature2_15 { get; set; }
                        /// <summary>
                        /// The gate below compares the double exactly with 0. Both 0.0 and -0.0 are
                        /// omitted, while any nonzero value, such as 0.5, is written with its
                        /// fraction.
                        /// </summary>
                        public double PercntNatureOfTrade { get; set; }

                        /// <summary>
                        /// Json.NET calls this method only while writing; reading a 0 from JSON
                        /// still sets the property.
                        /// </summary>
                        public bool ShouldSerializePercntNatureOfTrade()
                        {
                            if (PercntNatureOfTrade != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ActivityRendering2_15 { get; set; }
                        /// <summary>
                        /// Same exact-zero rule as PercntNatureOfTrade: only a value that compares
                        /// equal to 0 is omitted.
                        /// </summary>
                        public double PercntAnyTrade { get; set; }
                        public bool ShouldSerializePercntAnyTrade()
                        {
                            if (PercntAnyTrade != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// A null list is dropped; entries pair an institution name with a
                        /// whole-number receipt total.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJson> AggAnnualRecptsofInst { get; set; }

                        public class AggAnnualRecptsofInstJson
                        {
                            public string NameOfTheInstitution { get; set; }
                            public long AggregateAnnualReceipts { get; set; }
                        }
                    }

                    /// <summary>
                    /// ApprovalUs80G is always written; ApprovalNo and DateOfApproval are left out
                    /// when null or empty.
                    /// </summary>
                    public class OtherDetailsUs80GJson
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        public bool ShouldSerializeApprovalNo()
                        {
                            if (string.IsNullOrEmpty(ApprovalNo))
                                return false;
                            else
                                return true;
                        }
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval()
                        {
                            if (string.IsNullOrEmpty(DateOfApproval))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// The change flag and DateOfChange are gated separately, so either one can
                    /// appear without the other.
                    /// </summary>
                    public string ChangeInActivitiesDuringYr { get; set; }
                    public bool ShouldSerializeChangeInActivitiesDuringYr()
                    {
                        if (string.IsNullOrEmpty(ChangeInActivitiesDuringYr))
                            return false;
                        else
                            return true;
                    }
                    public string DateOfChange { get; set; }
                    public bool ShouldSerializeDateOfChange()
                    {
                        if (string.IsNullOrEmpty(DateOfChange))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// FreshRegSec12A and FreshRegGrantedUs12AA are ungated; only DateOfFreshReg is
                    /// dropped when empty.
                    /// </summary>
                    public string FreshRegSec12A { get; set; }
                    public string FreshRegGrantedUs12AA { get; set; }
                    public string DateOfFreshReg { get; set; }
                    public bool ShouldSerializeDateOfFreshReg()
                    {
                        if (string.IsNullOrEmpty(DateOfFreshReg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// OtherDetailsFC is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFCJson OtherDetailsFC { get; set; }
                    public partial class OtherDetailsFCJson
                    {
                        /// <summary>
                        /// RegUnForeignContribution is always written; RegistrationNo is omitted
                        /// when null or empty.
                        /// </summary>
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        public bool ShouldSerializeRegistrationNo()
                        {
                            if (string.IsNullOrEmpty(RegistrationNo))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// MarginalRateUs164 is held as text, so it is written as given with no numeric
                    /// check. Both it and FirstReturnFlag are written even when null.
                    /// </summary>
                    public string MarginalRateUs164 { get; set; }
                    public string FirstReturnFlag { get; set; }
                }
            }
        }
    }
}
