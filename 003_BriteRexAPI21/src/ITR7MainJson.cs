/*
 * Defines the object tree that Json.NET reads and writes for a tax-return document. The root holds
 * ITR, which holds ITR7, and ITR7 holds one property per section: general parts A, the income,
 * expense and investment schedules, foreign assets, tax computation, tax payments and
 * verification. The classes do no arithmetic. Every total and derived amount is stored exactly as
 * the caller sets it. Two Newtonsoft mechanisms decide which keys appear in the output: an
 * attribute that drops null references, and public ShouldSerializeX methods that drop empty
 * strings or zero numbers. Nested class declarations only name shapes; a JSON key comes from a
 * property.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    // This is main class starts 
    public class ITR7MainJson
    {
        /// <summary>
        /// Root key of the document, so the output nests as {"ITR":{"ITR7":{...}}}. It has no
        /// NullValueHandling attribute, so a null ITR is written as "ITR": null under the default
        /// settings rather than being dropped.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// A one-property wrapper that only adds the ITR7 nesting level. A reader that expects the
        /// form under ITR fails to find it if this layer is removed or renamed.
        /// </summary>
        public class ITRJson
        {
            public ITR7JSon ITR7 { get; set; }
        }

        /// <summary>
        /// Container for every section of the return. Only the properties declared near the end of
        /// this class become keys under ITR7. The many nested classes above them are just type
        /// definitions and add nothing to the JSON by themselves.
        /// </summary>
        public class ITR7JSon
        {
            /// <summary>
            /// Metadata block with six strings and no skip methods. Each key is always written, and
            /// a null value comes out as JSON null. Digest is carried as given; nothing in this
            /// class computes or checks it.
            /// </summary>
            public class CreationInfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                /// <summary>
                /// Held as a string, so no date format is enforced. Whatever text the caller
                /// assigns is written verbatim, and reading the document back does not parse it
                /// into a DateTime.
                /// </summary>
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }
            /// <summary>
            /// Identifies the form and its schema and version through five plain strings. None of
            /// them has a skip rule, so all five keys appear on every serialization of this object.
            /// </summary>
            public class Form_ITR7JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            /// <summary>
            /// General information part. It combines the organisation block, optional project
            /// lists, registration lists and the filing-status block; several of its lists vanish
            /// from the output when left null.
            /// </summary>
            public class PartA_GEN1JSon
            {
                /// <summary>
                /// Identity of the filer, built from a name wrapper, the PAN, the address and
                /// status fields. Only SubStatus can be left out of the output here.
                /// </summary>
                public class OrgFirmInfoJSon
                {
                    /// <summary>
                    /// Wraps the single name string so it is written as a nested object
                    /// {"SurNameOrOrgName": ...} rather than as a bare string under AssesseeName.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public string SurNameOrOrgName { get; set; }
                    }
                    /// <summary>
                    /// Address and contact block that mixes keys which are always written with keys
                    /// that have ShouldSerialize methods. Json.NET calls a public bool method named
                    /// ShouldSerialize plus the exact property name before writing that property,
                    /// and omits the key when the method returns false.
                    /// </summary>
                    public class AddressJSon
                    {
                        /// <summary>
                        /// ResidenceNo has no skip method, so it is written even when null or
                        /// empty, unlike ResidenceName just below.
                        /// </summary>
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// The method name must match the property name exactly for Json.NET to
                        /// find it. If the property is renamed and the method is not, the rule is
                        /// silently lost and empty names start appearing in the output.
                        /// string.IsNullOrEmpty treats null and "" alike, but a value of " " is
                        /// still written.
                        /// </summary>
                        public bool ShouldSerializeResidenceName() { if (string.IsNullOrEmpty(ResidenceName)) return false; else return true; }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet() { if (string.IsNullOrEmpty(RoadOrStreet)) return false; else return true; }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        /// <summary>
                        /// StateCode has no skip rule and is always written, while CountryCode
                        /// below is omitted when null or empty.
                        /// </summary>
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public bool ShouldSerializeCountryCode() { if (string.IsNullOrEmpty(CountryCode)) return false; else return true; }
                        /// <summary>
                        /// An int, so it is written as a JSON number. Zero acts as the "no pin
                        /// code" value for the skip rule below.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Drops the key only when PinCode is exactly 0. For example, 123456 is
                        /// written and 0 is omitted, while a negative value would still be written
                        /// because it is not 0. ZipCode has its own independent empty-string rule.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                        /// <summary>
                        /// Landline number as two numeric parts. It has no skip methods, so once a
                        /// Phone object exists both STDcode and PhoneNo are written, even when they
                        /// are 0.
                        /// </summary>
                        public class PhoneJSon
                        {
                            public int STDcode { get; set; }
                            public long PhoneNo { get; set; }

                        }
                        /// <summary>
                        /// With NullValueHandling.Ignore, a null Phone produces no "Phone" key at
                        /// all. When reading, a JSON null leaves the property at its default null.
                        /// Assigning any object, even one with zero fields, makes the key appear.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        /// <summary>
                        /// Fax is a long whose key is dropped when it is 0 through the method
                        /// below. There is no separate flag, so 0 is the only way to say "no fax".
                        /// </summary>
                        public long Fax { get; set; }
                        public bool ShouldSerializeFax() { if (Fax != 0) return true; else return false; }
                        /// <summary>
                        /// The primary mobile country code and number have no skip rules, so 0 is
                        /// written for them when unset.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }
                        public int CountryCodeMobileNoSec { get; set; }

                        /// <summary>
                        /// The secondary country code and secondary number are checked separately.
                        /// Setting only MobileNoSec writes that key without CountryCodeMobileNoSec,
                        /// and the reverse is also possible.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec() { if (CountryCodeMobileNoSec != 0) return true; else return false; }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec() { if (MobileNoSec != 0) return true; else return false; }
                        /// <summary>
                        /// EmailAddress is always written, even when null. Only the secondary
                        /// address below is dropped when empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary() { if (string.IsNullOrEmpty(EmailAddressSecondary)) return false; else return true; }
                    }
                    /// <summary>
                    /// AssesseeName, PAN and Address carry no NullValueHandling attribute. When
                    /// left null each is written as an explicit JSON null instead of being omitted.
                    /// </summary>
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public AddressJSon Address { get; set; }
                    /// <summary>
                    /// The key is spelled exactly as the property, with the capital "OF", because
                    /// the default contract resolver keeps property names unchanged.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string StatusOrCompanyType { get; set; }
                    public string SubStatus { get; set; }
                    /// <summary>
                    /// SubStatus is the only member of this block that can be left out; it is
                    /// omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeSubStatus() { if (string.IsNullOrEmpty(SubStatus)) return false; else return true; }

                }
                /// <summary>
                /// No attribute, so a null OrgFirmInfo is written as "OrgFirmInfo": null.
                /// </summary>
                public OrgFirmInfoJSon OrgFirmInfo { get; set; }
                /// <summary>
                /// This flag string is omitted when empty. Nothing in the code ties it to the
                /// ProjectOrInstDtls list below, so the flag and the list can be set independently
                /// of each other.
                /// </summary>
                public string ProjectOrInstDtlsFlg { get; set; }
                public bool ShouldSerializeProjectOrInstDtlsFlg() { if (string.IsNullOrEmpty(ProjectOrInstDtlsFlg)) return false; else return true; }
                /// <summary>
                /// One row of project or institution details, made of three strings that are always
                /// written.
                /// </summary>
                public class ProjectOrInstDtlsJSon
                {
                    public string NameOfProjectOrInst { get; set; }
                    public string ActivityNature { get; set; }
                    public string ClassificationCode { get; set; }
                }
                /// <summary>
                /// A null list is dropped from the output. An empty list is not null, so it is
                /// written as "ProjectOrInstDtls": []. Choose null rather than a new empty list to
                /// leave the key out.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ProjectOrInstDtlsJSon> ProjectOrInstDtls { get; set; }
                /// <summary>
                /// One registration or approval row. The first five strings are always written; the
                /// four fields after them each have their own empty-string rule.
                /// </summary>
                public class RegApprUnderITADtlsJSon
                {
                    public string SectionRegistered { get; set; }
                    public string RegSecExmpClaimed { get; set; }
                    public string RegApprovalDate { get; set; }
                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }

                    /// <summary>
                    /// This optional field and the three that follow are each skipped on their own
                    /// when null or empty. Any one of them can appear without the others.
                    /// </summary>
                    public string AppnForRegAsPerNewProv { get; set; }
                    public bool ShouldSerializeAppnForRegAsPerNewProv() { if (string.IsNullOrEmpty(AppnForRegAsPerNewProv)) return false; else return true; }
                    public string SectionRegnApplied { get; set; }
                    public bool ShouldSerializeSectionRegnApplied() { if (string.IsNullOrEmpty(SectionRegnApplied)) return false; else return true; }
                    public string DateOfAppnRegnOrApprPrv { get; set; }
                    public bool ShouldSerializeDateOfAppnRegnOrApprPrv() { if (string.IsNullOrEmpty(DateOfAppnRegnOrApprPrv)) return false; else return true; }
                    public string SecExempOptUndNewProvsn { get; set; }
                    public bool ShouldSerializeSecExempOptUndNewProvsn() { if (string.IsNullOrEmpty(SecExempOptUndNewProvsn)) return false; else return true; }
                }
                /// <summary>
                /// Same null-versus-empty behaviour as the other lists: null means no key, and an
                /// empty list means [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<RegApprUnderITADtlsJSon> RegApprUnderITADtls { get; set; }
                /// <summary>
                /// A separate row type from the one above even though two member names match. Its
                /// date key is RegApprDate, not RegApprovalDate, so a row of one type cannot be
                /// read as the other without losing that value.
                /// </summary>
                public class RegApprUnderOthITADtlsJSon
                {
                    public string LawRegistered { get; set; }
                    public string RegApprDate { get; set; }
                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }

                }
                /// <summary>
                /// A null list is omitted, and an empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<RegApprUnderOthITADtlsJSon> RegApprUnderOthITADtls { get; set; }
                /// <summary>
                /// Filing status block. It holds the section of filing, receipt and notice
                /// references, residential status, representative details, partner-in-firm data and
                /// unlisted share holdings, with optional keys controlled by skip methods and
                /// null-ignoring attributes.
                /// </summary>
                public class FilingStatusJSon
                {
                    /// <summary>
                    /// Pairs a numeric section code with a string describing what the return is
                    /// furnished under; neither has a skip rule.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec { get; set; }
                        public string ReturnFurnishedSec { get; set; }
                    }
                    /// <summary>
                    /// No attribute, so a null ReturnFileSec is written as JSON null.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    public string SecExemptionClaimed { get; set; }
                    /// <summary>
                    /// A long that holds the acknowledgement number. Its key is dropped when the
                    /// value is 0, so 0 works as "not applicable".
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo() { if (ReceiptNo != 0) return true; else return false; }

                    /// <summary>
                    /// The original filing date and the two notice fields below are each optional
                    /// and independent. An empty string omits the key just as null does.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate() { if (string.IsNullOrEmpty(OrigRetFiledDate)) return false; else return true; }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs() { if (string.IsNullOrEmpty(UniqueNumNoticeUs)) return false; else return true; }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec() { if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false; else return true; }

                    /// <summary>
                    /// ResidentialStatus is always written.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    /// <summary>
                    /// This optional flag is dropped when null or empty.
                    /// </summary>
                    public string ClaimUS9090A91Flg { get; set; }
                    public bool ShouldSerializeClaimUS9090A91Flg() { if (string.IsNullOrEmpty(ClaimUS9090A91Flg)) return false; else return true; }
                    /// <summary>
                    /// The representative flag and the AssesseeRep object have separate rules: the
                    /// flag is dropped when empty, and the object is dropped when null. Nothing
                    /// links the two, so keeping them consistent is up to the caller.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }
                    public bool ShouldSerializeAsseseeRepFlg() { if (string.IsNullOrEmpty(AsseseeRepFlg)) return false; else return true; }
                    /// <summary>
                    /// Representative details. Name, capacity and address are always written; PAN
                    /// and Aadhaar are each omitted when empty.
                    /// </summary>
                    public class AssesseeRepJSon
                    {

                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public bool ShouldSerializeRepPAN() { if (string.IsNullOrEmpty(RepPAN)) return false; else return true; }
                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar() { if (string.IsNullOrEmpty(RepAadhaar)) return false; else return true; }
                    }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJSon AssesseeRep { get; set; }
                    /// <summary>
                    /// This flag has no skip method, so it is written even when null, while the
                    /// PartnerInFirm object below is dropped when null.
                    /// </summary>
                    public string PartnerInFirmFlg { get; set; }
                    /// <summary>
                    /// Wraps the list of firms. The inner list has no NullValueHandling attribute,
                    /// so an existing wrapper with a null list writes "PartnerInFirmDtls": null.
                    /// </summary>
                    public class PartnerInFirmJSon
                    {
                        /// <summary>
                        /// One firm entry: its name and PAN, both always written.
                        /// </summary>
                        public class PartnerInFirmDtlsJSon
                        {
                            public string NameOfFirm { get; set; }

                            public string PAN { get; set; }

                        }
                        public List<PartnerInFirmDtlsJSon> PartnerInFirmDtls { get; set; }

                    }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public PartnerInFirmJSon PartnerInFirm { get; set; }
                    /// <summary>
                    /// Always written, even when null, unlike the HeldUnlistedEqShrPrYr object
                    /// below, which is dropped when null.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }
                    public class HeldUnlistedEqShrPrYrJSon
                    {
                        /// <summary>
                        /// One unlisted-company holding. The opening and closing balance fields are
                        /// always written. The movement fields for shares acquired during the year,
                        /// face value, issue price, purchase price and transfers are dropped when
                        /// 0, so a holding that did not change during the year serializes with only
                        /// its identity and balances.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrDtlsJSon
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }
                            public string PAN { get; set; }
                            /// <summary>
                            /// The company PAN is omitted when null or empty, while NameOfCompany
                            /// and CompanyType are always written.
                            /// </summary>
                            public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                            /// <summary>
                            /// The opening balances have no skip rule, so 0 is written explicitly
                            /// for them.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public long OpngBalCostOfAcquisition { get; set; }
                            /// <summary>
                            /// This field and the five movement fields below are each omitted when
                            /// exactly 0. For example, ShrTrnfNumberOfShares = 0 with
                            /// ShrTrnfSaleConsideration = 50000 writes only the consideration.
                            /// </summary>
                            public long ShrAcqDurYrNumberOfShares { get; set; }
                            public bool ShouldSerializeShrAcqDurYrNumberOfShares() { if (ShrAcqDurYrNumberOfShares != 0) return true; else return false; }
                            public long FaceValuePerShare { get; set; }
                            public bool ShouldSerializeFaceValuePerShare() { if (FaceValuePerShare != 0) return true; else return false; }
                            public long IssuePricePerShare { get; set; }
                            public bool ShouldSerializeIssuePricePerShare() { if (IssuePricePerShare != 0) return true; else return false; }
                            public long PurchasePricePerShare { get; set; }
                            public bool ShouldSerializePurchasePricePerShare() { if (PurchasePricePerShare != 0) return true; else return false; }
                            public long ShrTrnfNumberOfShares { get; set; }
                            public bool ShouldSerializeShrTrnfNumberOfShares() { if (ShrTrnfNumberOfShares != 0) return true; else return false; }
                            public long ShrTrnfSaleConsideration { get; set; }
                            public bool ShouldSerializeShrTrnfSaleConsideration() { if (ShrTrnfSaleConsideration != 0) return true; else return false; }

                            /// <summary>
                            /// Nothing here derives the closing balance from the opening balance
                            /// and the movements. Both closing fields hold whatever the caller
                            /// assigns and are always written.
                            /// </summary>
                            public long ClsngBalNumberOfShares { get; set; }
                            public long ClsngBalCostOfAcquisition { get; set; }
                        }
                        /// <summary>
                        /// No attribute on this inner list, so a wrapper with a null list writes
                        /// "HeldUnlistedEqShrPrYrDtls": null.
                        /// </summary>
                        public List<HeldUnlistedEqShrPrYrDtlsJSon> HeldUnlistedEqShrPrYrDtls { get; set; }

                    }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJSon HeldUnlistedEqShrPrYr { get; set; }


                }

                /// <summary>
                /// No attribute, so a null FilingStatus is written as JSON null.
                /// </summary>
                public FilingStatusJSon FilingStatus { get; set; }
            }

            /// <summary>
            /// Second general part. It holds the other details for this form, audit lists, audits
            /// under other laws, and partner or member rows; the lists and the details object are
            /// dropped when null.
            /// </summary>
            public class PartA_GEN2JSon
            {
                /// <summary>
                /// Groups the 2(15), 80G and foreign-contribution details with flags about changes
                /// of activity and fresh registration.
                /// </summary>
                public class OtherDetailsFor7JSon
                {
                    /// <summary>
                    /// Activity details with two percentage doubles, each skipped at zero, and an
                    /// optional list of institution receipts.
                    /// </summary>
                    public class OtherDetailsUs2_15JSon
                    {
                        /// <summary>
                        /// One institution row with a name and an aggregate receipt amount; neither
                        /// field has a skip rule.
                        /// </summary>
                        public class AggAnnualRecptsofInstJSon
                        {
                            public string NameOfTheInstitution { get; set; }
                            public long AggregateAnnualReceipts { get; set; }
                        }

                        public string CharitablePurposeOfGeneralPublic { get; set; }
                        public string ActivityNature2_15 { get; set; }
                        /// <summary>
                        /// A double whose key is omitted when the value equals 0. Both 0.0 and -0.0
                        /// compare equal to 0 and are skipped. Json.NET writes a whole double such
                        /// as 10 as 10.0, and 12.5 as 12.5.
                        /// </summary>
                        public double PercntNatureOfTrade { get; set; }
                        public bool ShouldSerializePercntNatureOfTrade() { if (PercntNatureOfTrade != 0) return true; else return false; }
                        public string ActivityRendering2_15 { get; set; }
                        /// <summary>
                        /// Follows the same zero rule as PercntNatureOfTrade and is checked
                        /// independently of it.
                        /// </summary>
                        public double PercntAnyTrade { get; set; }
                        public bool ShouldSerializePercntAnyTrade() { if (PercntAnyTrade != 0) return true; else return false; }
                        /// <summary>
                        /// A null list omits the key, and an empty list writes [].
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<AggAnnualRecptsofInstJSon> AggAnnualRecptsofInst { get; set; }

                    }
                    /// <summary>
                    /// Approval details. The approval answer is always written, while the approval
                    /// number and date are each dropped when empty.
                    /// </summary>
                    public class OtherDetailsUs80GJSon
                    {
                        public string ApprovalUs80G { get; set; }
                        public string ApprovalNo { get; set; }
                        public bool ShouldSerializeApprovalNo() { if (string.IsNullOrEmpty(ApprovalNo)) return false; else return true; }
                        public string DateOfApproval { get; set; }
                        public bool ShouldSerializeDateOfApproval() { if (string.IsNullOrEmpty(DateOfApproval)) return false; else return true; }
                    }
                    /// <summary>
                    /// Foreign contribution details. The registration answer is always written; the
                    /// number, date, amount and purpose each have their own skip rule.
                    /// </summary>
                    public class OtherDetailsFCJSon
                    {
                        public string RegUnForeignContribution { get; set; }
                        public string RegistrationNo { get; set; }
                        public bool ShouldSerializeRegistrationNo() { if (string.IsNullOrEmpty(RegistrationNo)) return false; else return true; }
                        public string DateOfRegistration { get; set; }
                        public bool ShouldSerializeDateOfRegistration() { if (string.IsNullOrEmpty(DateOfRegistration)) return false; else return true; }
                        /// <summary>
                        /// Dropped when 0, so an amount of 0 and an unset amount look the same in
                        /// the output.
                        /// </summary>
                        public long AmtReceivedFromOutSideIndia { get; set; }
                        public bool ShouldSerializeAmtReceivedFromOutSideIndia() { if (AmtReceivedFromOutSideIndia != 0) return true; else return false; }
                        public string PurposeOfReceivedAmt { get; set; }
                        public bool ShouldSerializePurposeOfReceivedAmt() { if (string.IsNullOrEmpty(PurposeOfReceivedAmt)) return false; else return true; }

                    }
                    /// <summary>
                    /// Neither of these two properties has an attribute, so a null value is written
                    /// as JSON null. OtherDetailsFC below, by contrast, is omitted when null.
                    /// </summary>
                    public OtherDetailsUs2_15JSon OtherDetailsUs2_15 { get; set; }
                    public OtherDetailsUs80GJSon OtherDetailsUs80G { get; set; }
                    /// <summary>
                    /// ChangeInActivitiesDuringYr is always written, while DateOfChange is dropped
                    /// when empty. The code does not check one against the other.
                    /// </summary>
                    public string ChangeInActivitiesDuringYr { get; set; }
                    public string DateOfChange { get; set; }
                    public bool ShouldSerializeDateOfChange() { if (string.IsNullOrEmpty(DateOfChange)) return false; else return true; }
                    /// <summary>
                    /// The two fresh-registration strings are always written; only DateOfFreshReg
                    /// is optional.
                    /// </summary>
                    public string FreshRegSec12A { get; set; }
                    public string FreshRegGrantedUs12AA { get; set; }
                    public string DateOfFreshReg { get; set; }
                    public bool ShouldSerializeDateOfFreshReg() { if (string.IsNullOrEmpty(DateOfFreshReg)) return false; else return true; }
                    /// <summary>
                    /// A null OtherDetailsFC produces no key.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OtherDetailsFCJSon OtherDetailsFC { get; set; }
                    /// <summary>
                    /// These two strings have no skip rule and are written even when null.
                    /// </summary>
                    public string MarginalRateUs164 { get; set; }
                    public string FirstReturnFlag { get; set; }
                }

                /// <summary>
                /// A null OtherDetailsFor7 is dropped from the output. On reading, a JSON null
                /// leaves it null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OtherDetailsFor7JSon OtherDetailsFor7 { get; set; }
                /// <summary>
                /// This flag has no skip rule and is written even when null.
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                /// <summary>
                /// One audit entry. AuditedSection and AuditFlag are always written; each of the
                /// other nine strings is omitted when null or empty, independently of the rest.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }
                    public string AuditFlag { get; set; }
                    /// <summary>
                    /// DateOfAudit and AuditDate are two separate keys with separate skip rules.
                    /// Setting one does not fill in the other.
                    /// </summary>
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit() { if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
                    public string AuditorName { get; set; }
                    public bool ShouldSerializeAuditorName() { if (string.IsNullOrEmpty(AuditorName)) return false; else return true; }
                    public string AuditorMemNo { get; set; }
                    public bool ShouldSerializeAuditorMemNo() { if (string.IsNullOrEmpty(AuditorMemNo)) return false; else return true; }

                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName() { if (string.IsNullOrEmpty(AudFrmName)) return false; else return true; }

                    public string AudFrmPAN { get; set; }
                    public bool ShouldSerializeAudFrmPAN() { if (string.IsNullOrEmpty(AudFrmPAN)) return false; else return true; }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar() { if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }
                    public string AuditDate { get; set; }
                    public bool ShouldSerializeAuditDate() { if (string.IsNullOrEmpty(AuditDate)) return false; else return true; }
                    public string AuditReportFurnishDate { get; set; }
                    public bool ShouldSerializeAuditReportFurnishDate() { if (string.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true; }
                    /// <summary>
                    /// OtherSectionDesc is optional and is dropped when empty, like the auditor
                    /// fields above it.
                    /// </summary>
                    public string OtherSectionDesc { get; set; }
                    public bool ShouldSerializeOtherSectionDesc() { if (string.IsNullOrEmpty(OtherSectionDesc)) return false; else return true; }

                }
                /// <summary>
                /// A null AuditDetails list omits the key, and an empty list writes [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                /// <summary>
                /// This flag is always written. The details list below is dropped when null, and
                /// nothing links the two.
                /// </summary>
                public string LiableAnyOthThnINTActflg { get; set; }
                /// <summary>
                /// An audit row under another law. AuditedAct and AuditedSection are always
                /// written; AuditedActOther and DateOfAudit are optional.
                /// </summary>
                public class LiableAnyOthThnINTActDetailsJSon
                {
                    public string AuditedAct { get; set; }
                    public string AuditedActOther { get; set; }
                    public bool ShouldSerializeAuditedActOther() { if (string.IsNullOrEmpty(AuditedActOther)) return false; else return true; }
                    public string AuditedSection { get; set; }
                    public string DateOfAudit { get; set; }
                    public bool ShouldSerializeDateOfAudit() { if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true; }
                }

                /// <summary>
                /// A null list writes no key, and an empty list writes [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJSon> LiableAnyOthThnINTActDetails { get; set; }
                /// <summary>
                /// One partner or member, with name, optional address object, share percentage,
                /// PAN, Aadhaar and status.
                /// </summary>
                public class PartnerOrMemberInfoJSon
                {
                    /// <summary>
                    /// The same shape as the property-address class in ScheduleHP but a distinct
                    /// type, so values must be copied field by field to move between the two.
                    /// </summary>
                    public class AddressDetailWithZipCodeJSon
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is skipped at 0 and ZipCode is skipped when empty, so an address
                        /// can carry either one, both or neither.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }

                    }

                    /// <summary>
                    /// Always written, even when null.
                    /// </summary>
                    public string PartnerOrMemberName { get; set; }
                    /// <summary>
                    /// A null address object is dropped from the output.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJSon AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// A double that is omitted when equal to 0. A share of 33.33 is written as
                    /// 33.33.
                    /// </summary>
                    public double SharePercentage { get; set; }
                    public bool ShouldSerializeSharePercentage() { if (SharePercentage != 0) return true; else return false; }
                    /// <summary>
                    /// PAN and AadhaarCardNo each have an independent empty-string rule.
                    /// </summary>
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

                    /// <summary>
                    /// Status has no skip rule and is always written.
                    /// </summary>
                    public string Status { get; set; }

                }
                /// <summary>
                /// A null list omits the key, and an empty list writes [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<PartnerOrMemberInfoJSon> PartnerOrMemberInfo { get; set; }
            }

            /// <summary>
            /// Schedule I: rows of accumulated amounts followed by six total fields. The totals are
            /// plain properties, not sums, so they must be filled in separately from the rows.
            /// </summary>
            public class ITRScheduleIJSon
            {
                /// <summary>
                /// One accumulation row. Apart from AccumulationPurpose, which is dropped when
                /// empty, every field is a long that is written even when 0.
                /// </summary>
                public class ScheduleIJSon
                {
                    /// <summary>
                    /// A long rather than a string, so it is written as a JSON number.
                    /// </summary>
                    public long AccumlatedYear { get; set; }
                    public long AmountAccumlated { get; set; }
                    public string AccumulationPurpose { get; set; }
                    public bool ShouldSerializeAccumulationPurpose() { if (string.IsNullOrEmpty(AccumulationPurpose)) return false; else return true; }
                    public long AmountAppliedPreviousYear { get; set; }
                    public long AmountInvested { get; set; }
                    public long AmountAppliedDuringYear { get; set; }
                    public long BalanceAmount { get; set; }
                    public long AmountDeemedUs11 { get; set; }
                }

                /// <summary>
                /// No attribute, so a null ScheduleI list is written as "ScheduleI": null, while an
                /// empty list is written as [].
                /// </summary>
                public List<ScheduleIJSon> ScheduleI { get; set; }
                /// <summary>
                /// Not computed from the rows. With two rows of 100 and 250 in AmountAccumlated,
                /// this total stays 0 unless the caller sets it to 350.
                /// </summary>
                public long TotAmountAccumlated { get; set; }
                public long TotAmountAppliedPreviousYear { get; set; }
                public long TotAmountInvested { get; set; }

                public long TotAmountAppliedDuringYear { get; set; }
                public long TotBalanceAmount { get; set; }
                public long TotAmountDeemedUs11 { get; set; }
            }
            /// <summary>
            /// Schedule J: two fund balances followed by four optional sub-blocks, each dropped
            /// from the output when null.
            /// </summary>
            public class ITRScheduleJJSon
            {
                /// <summary>
                /// Both balances are longs that are always written, even when 0.
                /// </summary>
                public long BalanceCorpusFund { get; set; }
                public long BalanceNonCorpusFund { get; set; }
                /// <summary>
                /// Investment block with a list of dated investment rows, an investment total and
                /// an optional maturity total.
                /// </summary>
                public class ScheduleJUs11_5JSon
                {
                    /// <summary>
                    /// One investment row. DateOfMaturity is dropped when empty and MaturityAmt is
                    /// dropped when 0; the other three fields are always written.
                    /// </summary>
                    public class ScheduleJUs11_5DtlsJSon
                    {
                        public string ModeOfInvestment { get; set; }
                        public string DateOfInvestment { get; set; }
                        public string DateOfMaturity { get; set; }
                        public bool ShouldSerializeDateOfMaturity() { if (string.IsNullOrEmpty(DateOfMaturity)) return false; else return true; }
                        public long AmtOfInvestment { get; set; }
                        public long MaturityAmt { get; set; }
                        public bool ShouldSerializeMaturityAmt() { if (MaturityAmt != 0) return true; else return false; }
                    }


                    /// <summary>
                    /// A null list is omitted, and an empty list writes [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleJUs11_5DtlsJSon> ScheduleJUs11_5Dtls { get; set; }
                    /// <summary>
                    /// TotalInvestmentAmt is always written and is not summed from the rows.
                    /// MaturityAmount is dropped when 0.
                    /// </summary>
                    public long TotalInvestmentAmt { get; set; }
                    public long MaturityAmount { get; set; }
                    public bool ShouldSerializeMaturityAmount() { if (MaturityAmount != 0) return true; else return false; }
                }

                /// <summary>
                /// A null ScheduleJUs11_5 is omitted.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJUs11_5JSon ScheduleJUs11_5 { get; set; }
                /// <summary>
                /// Share-holding block made of rows plus three totals that the caller must set.
                /// </summary>
                public class ScheduleJUs13_3JSon
                {
                    public class ScheduleJUs13_3DtlsJSon
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                        public long IncFromInvestment { get; set; }
                        /// <summary>
                        /// A string, unlike the numeric percentage fields elsewhere, so it is
                        /// written as a JSON string such as "12.5" and is never checked as a
                        /// number.
                        /// </summary>
                        public string PercentOfCapitalConcern { get; set; }
                    }

                    /// <summary>
                    /// A null list writes no key, and an empty list writes [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleJUs13_3DtlsJSon> ScheduleJUs13_3Dtls { get; set; }
                    /// <summary>
                    /// The three totals are plain longs that are always written and not derived
                    /// from the rows.
                    /// </summary>
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }
                    public long TotalIncFromInvestment { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJUs13_3JSon ScheduleJUs13_3 { get; set; }
                /// <summary>
                /// Same idea as the block above, but each row has no income or percentage fields
                /// and there are only two totals.
                /// </summary>
                public class ScheduleJOtherInvstmtsJSon
                {
                    public class ScheduleJOtherInvstmtsDtlsJSon
                    {
                        public string NameAndAddress { get; set; }
                        public string ConcernIsCompany { get; set; }
                        public long NoOfSharesHeld { get; set; }
                        public string ClassOfSharesHeld { get; set; }
                        public long NominalaValueOfInvestment { get; set; }
                    }

                    /// <summary>
                    /// A null list is omitted, and an empty list writes [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleJOtherInvstmtsDtlsJSon> ScheduleJOtherInvstmtsDtls { get; set; }
                    public long TotalNoOfShares { get; set; }
                    public long TotalValueOfInvestment { get; set; }

                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJOtherInvstmtsJSon ScheduleJOtherInvstmts { get; set; }
                /// <summary>
                /// Contribution block. Each row carries four amounts, and four matching totals sit
                /// below the list.
                /// </summary>
                public class ScheduleJVoluntaryContributionJSon
                {
                    public class ScheduleJVoluntaryContributionDtlsJSon
                    {
                        public string NameAndAddress { get; set; }
                        public long ValueOfContribution { get; set; }
                        public long ValueOfContributionObj { get; set; }
                        public long AmtInvestedUs11 { get; set; }
                        public long BalIncUs11 { get; set; }
                    }

                    /// <summary>
                    /// A null list writes no key, and an empty list writes [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleJVoluntaryContributionDtlsJSon> ScheduleJVoluntaryContributionDtls { get; set; }
                    /// <summary>
                    /// The totals are not summed from the rows; each is written as whatever the
                    /// caller assigns, including 0.
                    /// </summary>
                    public long TotalValueOfContribution { get; set; }
                    public long TotalValOfContrbnAppdTwrdsObj { get; set; }
                    public long TotalAmtInvestedUs11 { get; set; }
                    public long TotalBalIncUs11 { get; set; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleJVoluntaryContributionJSon ScheduleJVoluntaryContribution { get; set; }
            }
            /// <summary>
            /// Schedule K: four lists of people, each dropped when null. The schedule property
            /// itself carries no attribute, so a null ITRScheduleK is written as JSON null.
            /// </summary>
            public class ITRScheduleKJSon
            {
                /// <summary>
                /// Person entry with name and address always written; PAN, Aadhaar number and
                /// enrolment id are each dropped when empty.
                /// </summary>
                public class AuthorFounderDtlsIfAliveJSon
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }

                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuthorFounderDtlsIfAliveJSon> AuthorFounderDtlsIfAlive { get; set; }
                /// <summary>
                /// Same fields as the founder entry, but here PAN has no skip method. It is written
                /// even when null or empty, while the Aadhaar fields are still optional.
                /// </summary>
                public class TrusteeManagerDuringPYJSon
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }

                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<TrusteeManagerDuringPYJSon> TrusteeManagerDuringPY { get; set; }
                /// <summary>
                /// Matches the founder entry: PAN, Aadhaar number and enrolment id are each omitted
                /// when null or empty.
                /// </summary>
                public class ContributionUs13_3bDtlsJSon
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }

                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ContributionUs13_3bDtlsJSon> ContributionUs13_3bDtls { get; set; }
                /// <summary>
                /// Same shape and skip rules as the contribution entry above, but a separate type,
                /// so lists of the two cannot be swapped.
                /// </summary>
                public class ContributionHUFDtlsJSon
                {
                    public string Name { get; set; }
                    public string Address { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }
                    public string AadhaarCardNo { get; set; }
                    public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ContributionHUFDtlsJSon> ContributionHUFDtls { get; set; }
            }
            /// <summary>
            /// Schedule LA: answers about books, contributions and audit, an optional audit-details
            /// object, and an optional submission date.
            /// </summary>
            public class ScheduleLAJSon
            {
                /// <summary>
                /// No member of this class has a skip method, so all eight strings are written
                /// whenever the object exists, even when null.
                /// </summary>
                public class AuditDetailsSchLAJSon
                {
                    public string DateOfAudit { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    public string AudFrmRegNo { get; set; }
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar { get; set; }
                    public string AuditDate { get; set; }
                }

                /// <summary>
                /// These answer strings are always written. Only VoluntaryContributionElecBond and
                /// SubmissionDate in this class can be dropped.
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
                public string VoluntaryContribution { get; set; }
                public string VoluntaryContributionElecBond { get; set; }
                public bool ShouldSerializeVoluntaryContributionElecBond() { if (string.IsNullOrEmpty(VoluntaryContributionElecBond)) return false; else return true; }
                public string AccountsAudited { get; set; }
                /// <summary>
                /// A null AuditDetailsSchLA is omitted from the output.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditDetailsSchLAJSon AuditDetailsSchLA { get; set; }
                /// <summary>
                /// DonExceElectoralBond and ReportUs29 have no skip rules.
                /// </summary>
                public string DonExceElectoralBond { get; set; }
                public string ReportUs29 { get; set; }
                public string SubmissionDate { get; set; }

                /// <summary>
                /// Omitted when SubmissionDate is null or empty.
                /// </summary>
                public bool ShouldSerializeSubmissionDate() { if (string.IsNullOrEmpty(SubmissionDate)) return false; else return true; }
            }
            /// <summary>
            /// Schedule ET: answer strings, an optional audit report date, and a contribution
            /// movement block.
            /// </summary>
            public class ScheduleETJSon
            {
                /// <summary>
                /// Eight amounts describing the contribution movement. All are longs that are
                /// always written, and none is derived from the others in this code.
                /// </summary>
                public class VoluntaryContributionDtlsJSon
                {
                    public long OpeningBalance { get; set; }
                    public long VoluntaryContributionDuringYr { get; set; }
                    public long TotalAfterVoluntaryContribution { get; set; }
                    public long AmtDistToPoliticalParties { get; set; }
                    public long AmtSpentOnManagingAffairs { get; set; }
                    public long Total { get; set; }
                    public long TotAmtExeUndSec13B { get; set; }
                    public long ClosingBalance { get; set; }
                }
                public string BooksOfAccMaintained { get; set; }
                public string VoluntaryContribution { get; set; }
                public string RecordsMaintainedWithPAN { get; set; }
                public string AccountsAudited { get; set; }
                /// <summary>
                /// AuditReportDate is dropped when empty. ReportAsPerRule17CA below is always
                /// written.
                /// </summary>
                public string AuditReportDate { get; set; }
                public bool ShouldSerializeAuditReportDate() { if (string.IsNullOrEmpty(AuditReportDate)) return false; else return true; }
                public string ReportAsPerRule17CA { get; set; }
                /// <summary>
                /// No attribute, so a null VoluntaryContributionDtls is written as JSON null.
                /// </summary>
                public VoluntaryContributionDtlsJSon VoluntaryContributionDtls { get; set; }
            }
            /// <summary>
            /// Schedule VC: local and foreign contribution blocks, an overall total and an
            /// anonymous-donation block. All numbers are longs with no skip rules.
            /// </summary>
            public class ScheduleVCJSon
            {
                /// <summary>
                /// Local contribution amounts. TotalOtherThanCorpusFund and VoluntaryContribution
                /// are stored values, not sums computed here.
                /// </summary>
                public class LocalJSon
                {
                    public long CorpusFundDonation { get; set; }
                    public long GrantsReceivedFormGovt { get; set; }
                    public long GrantsReceivedFromCompanie { get; set; }
                    public long OtherSpecificGrants { get; set; }
                    public long OtherDonation { get; set; }
                    public long TotalOtherThanCorpusFund { get; set; }
                    public long VoluntaryContribution { get; set; }
                }
                /// <summary>
                /// No attribute; a null Local is written as JSON null, and so are Foreign and
                /// AnonymousDonations.
                /// </summary>
                public LocalJSon Local { get; set; }
                public class ForeignJSon
                {
                    public long CorpusFundDonation { get; set; }
                    public long OtherThanCorpusFund { get; set; }
                    public long ForeignContribution { get; set; }
                }
                public ForeignJSon Foreign { get; set; }
                /// <summary>
                /// The caller supplies this total; it is not summed from Local and Foreign.
                /// </summary>
                public long TotalContribution { get; set; }
                /// <summary>
                /// Three anonymous-donation amounts, always written even when 0.
                /// </summary>
                public class AnonymousDonationsJSon
                {
                    public long AggregateAnonymousDonations { get; set; }
                    public long TotalDonationsReceived { get; set; }
                    public long AnonymousDonations115BBC { get; set; }
                }
                public AnonymousDonationsJSon AnonymousDonations { get; set; }
            }
            /// <summary>
            /// Schedule AI: income lines, an optional list of other incomes, and two totals that
            /// the caller must set.
            /// </summary>
            public class ScheduleAIJSon
            {
                public long RecptMainObj { get; set; }
                public long RecptsIncidentalObj { get; set; }
                public long Rent { get; set; }
                public long Commission { get; set; }
                public long DividendIncome { get; set; }
                public long InterestIncome { get; set; }
                public long AgricultureIncome { get; set; }
                public long NetConsdrnTrnsfrCapAsst { get; set; }
                /// <summary>
                /// Wraps the list of other incomes. The inner list has no attribute, so a wrapper
                /// with a null list writes "OthersIncDtls": null.
                /// </summary>
                public class OthersIncJSon
                {
                    /// <summary>
                    /// This OthersIncDtlsJSon is nested in ScheduleAI and is a different type from
                    /// the same-named classes in ScheduleER, ScheduleEC and ScheduleOS, even though
                    /// the members match.
                    /// </summary>
                    public class OthersIncDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                }
                /// <summary>
                /// A null OthersInc omits the key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                public long PassThroughIncome { get; set; }
                /// <summary>
                /// Both totals are stored as given and written even when 0.
                /// </summary>
                public long TotalofOtherIncomes { get; set; }
                public long TotalofAggregateIncomes { get; set; }
            }

            /// <summary>
            /// Schedule ER: revenue-expense lines, most of which are dropped at 0, plus objective
            /// spending, disallowances and application sources.
            /// </summary>
            public class ScheduleERJSon
            {
                /// <summary>
                /// Spending by objective. Its ten longs are always written once the object exists;
                /// TotalB is stored, not summed.
                /// </summary>
                public class ExpOnObjOfTrustInstnJSon
                {
                    public long OtherThanCorpus { get; set; }
                    public long Religious { get; set; }
                    public long ReliefOfPoor { get; set; }
                    public long Educational { get; set; }
                    public long Yoga { get; set; }
                    public long MedicalRelief { get; set; }
                    public long PreservationOfEnvrmnt { get; set; }
                    public long PreservationOfMonumentsEtc { get; set; }
                    public long GeneralPublicUtility { get; set; }
                    public long TotalB { get; set; }
                }
                /// <summary>
                /// OtherExpensesJSon and OthersIncJSon have the same shape and both use the
                /// OthersIncDtlsJSon declared just below them, which C# allows inside a class. They
                /// differ in JSON only through the property names that hold them.
                /// </summary>
                public class OtherExpensesJSon
                {
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                }
                public class OthersIncJSon
                {
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                }
                /// <summary>
                /// The detail row shared by the two wrappers above. It is local to ScheduleER.
                /// </summary>
                public class OthersIncDtlsJSon
                {
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }
                }
                /// <summary>
                /// This line and the lines up to DepAmoztion follow one pattern: each long is
                /// omitted when exactly 0. For example, Rent = 0 and Repair = 5000 writes only
                /// "Repair": 5000.
                /// </summary>
                public long Rent { get; set; }
                public bool ShouldSerializeRent() { if (Rent != 0) return true; else return false; }
                public long Repair { get; set; }
                public bool ShouldSerializeRepair() { if (Repair != 0) return true; else return false; }
                public long Compensation { get; set; }
                public bool ShouldSerializeCompensation() { if (Compensation != 0) return true; else return false; }
                public long Insurance { get; set; }
                public bool ShouldSerializeInsurance() { if (Insurance != 0) return true; else return false; }
                public long WorkStafWelfareExp { get; set; }
                public bool ShouldSerializeWorkStafWelfareExp() { if (WorkStafWelfareExp != 0) return true; else return false; }
                public long EntertainHospit { get; set; }
                public bool ShouldSerializeEntertainHospit() { if (EntertainHospit != 0) return true; else return false; }
                public long Advertisement { get; set; }
                public bool ShouldSerializeAdvertisement() { if (Advertisement != 0) return true; else return false; }
                public long PrfnlCsulncyFee { get; set; }
                public bool ShouldSerializePrfnlCsulncyFee() { if (PrfnlCsulncyFee != 0) return true; else return false; }
                public long CovncTrvlExp { get; set; }
                public bool ShouldSerializeCovncTrvlExp() { if (CovncTrvlExp != 0) return true; else return false; }
                public long RemunerationToTrustee { get; set; }
                public bool ShouldSerializeRemunerationToTrustee() { if (RemunerationToTrustee != 0) return true; else return false; }
                public long RatesTaxPaidPayGovt { get; set; }
                public bool ShouldSerializeRatesTaxPaidPayGovt() { if (RatesTaxPaidPayGovt != 0) return true; else return false; }
                public long Interest { get; set; }
                public bool ShouldSerializeInterest() { if (Interest != 0) return true; else return false; }
                public long AuditFee { get; set; }
                public bool ShouldSerializeAuditFee() { if (AuditFee != 0) return true; else return false; }
                public long DepAmoztion { get; set; }
                public bool ShouldSerializeDepAmoztion() { if (DepAmoztion != 0) return true; else return false; }
                /// <summary>
                /// A null OtherExpenses is dropped from the output.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OtherExpensesJSon OtherExpenses { get; set; }
                /// <summary>
                /// TotothRevExp and TotalA also disappear at 0. They are stored as given, not
                /// summed from the lines above.
                /// </summary>
                public long TotothRevExp { get; set; }
                public bool ShouldSerializeTotothRevExp() { if (TotothRevExp != 0) return true; else return false; }
                public long TotalA { get; set; }
                public bool ShouldSerializeTotalA() { if (TotalA != 0) return true; else return false; }
                /// <summary>
                /// A null ExpOnObjOfTrustInstn is omitted.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ExpOnObjOfTrustInstnJSon ExpOnObjOfTrustInstn { get; set; }
                /// <summary>
                /// From here on the fields have no skip methods apart from the three zero rules
                /// below, so these longs are written even when 0.
                /// </summary>
                public long DisallowableExpenditure { get; set; }
                public long BadDebts { get; set; }
                public long Provisions { get; set; }
                public long DonFormingPartCorpusFund { get; set; }
                public long AnyOthrDisallowableExpenditure { get; set; }
                public long TotRevExp { get; set; }
                public long IncDerFrmPrprty { get; set; }
                /// <summary>
                /// IncDeemdPrcdngYr, EarlierYrIncUpto15Per and BorrowedFund are each dropped at 0,
                /// while IncDerFrmPrprty above is always written.
                /// </summary>
                public long IncDeemdPrcdngYr { get; set; }
                public bool ShouldSerializeIncDeemdPrcdngYr() { if (IncDeemdPrcdngYr != 0) return true; else return false; }
                public long EarlierYrIncUpto15Per { get; set; }
                public bool ShouldSerializeEarlierYrIncUpto15Per() { if (EarlierYrIncUpto15Per != 0) return true; else return false; }
                public long BorrowedFund { get; set; }
                public bool ShouldSerializeBorrowedFund() { if (BorrowedFund != 0) return true; else return false; }
                /// <summary>
                /// A null OthersInc omits the key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// Both closing totals are always written and are set by the caller.
                /// </summary>
                public long ExpTotal { get; set; }
                public long TotAmtAppDrngYrRevAcc { get; set; }
            }
            /// <summary>
            /// Schedule EC: capital spending lines. Unlike ScheduleER, none of its numeric fields
            /// has a skip rule, so every long is written even when 0.
            /// </summary>
            public class ScheduleECJSon
            {
                /// <summary>
                /// Wrapper for other capital spending rows; its inner list has no attribute.
                /// </summary>
                public class OtherCapitalExpJSon
                {
                    /// <summary>
                    /// Local to OtherCapitalExpJSon and distinct from every other OthersIncDtlsJSon
                    /// in this file.
                    /// </summary>
                    public class OthersIncDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                }
                public long AddCapWork { get; set; }
                public long AcqtFixAsst { get; set; }
                public long Exetnus111A { get; set; }
                /// <summary>
                /// A null OtherCapitalExp is omitted.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OtherCapitalExpJSon OtherCapitalExp { get; set; }
                public long TotofOthCapExp { get; set; }
                public long TotofCapExp { get; set; }
                /// <summary>
                /// These names repeat those in ScheduleER, but here the values are written even
                /// when 0 because no ShouldSerialize methods exist in this class.
                /// </summary>
                public long IncDerFrmPrprty { get; set; }
                public long IncDeemdPrcdngYr { get; set; }
                public long EarlierYrIncUpto15Per { get; set; }
                public long BorrowedFund { get; set; }

                /// <summary>
                /// A separate wrapper with its own nested detail type; its members match the one in
                /// OtherCapitalExpJSon.
                /// </summary>
                public class OthersIncJSon
                {
                    public class OthersIncDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                    public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                }
                /// <summary>
                /// A null OthersInc is dropped from the output.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersIncJSon OthersInc { get; set; }
                /// <summary>
                /// Stored totals, always written.
                /// </summary>
                public long TotOthInc { get; set; }
                public long TotAmtAppDrngYrCapAcc { get; set; }
            }
            /// <summary>
            /// Three amounts with no skip rules.
            /// </summary>
            public class ScheduleIE_IJSon
            {
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
            }
            /// <summary>
            /// Repeats the three amounts of ScheduleIE_I and adds a taxable-income answer plus four
            /// income amounts, each dropped at 0.
            /// </summary>
            public class ScheduleIE_IIJSon
            {
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
                /// <summary>
                /// AnyIncomeTaxable is always written, and no code links it to the four amounts
                /// below.
                /// </summary>
                public string AnyIncomeTaxable { get; set; }
                /// <summary>
                /// Each of the four income amounts is checked on its own. Setting only IncomeFromOS
                /// = 2000 writes that key alone.
                /// </summary>
                public long IncomeFromHP { get; set; }
                public bool ShouldSerializeIncomeFromHP() { if (IncomeFromHP != 0) return true; else return false; }
                public long IncomeFromBP { get; set; }
                public bool ShouldSerializeIncomeFromBP() { if (IncomeFromBP != 0) return true; else return false; }
                public long IncomeFromCG { get; set; }
                public bool ShouldSerializeIncomeFromCG() { if (IncomeFromCG != 0) return true; else return false; }
                public long IncomeFromOS { get; set; }
                public bool ShouldSerializeIncomeFromOS() { if (IncomeFromOS != 0) return true; else return false; }
            }

            /// <summary>
            /// Rows of institutions with address and amounts. The list has no attribute, so a null
            /// list is written as null.
            /// </summary>
            public class ScheduleIE_IIIJSon
            {
                /// <summary>
                /// One institution row. PremisesBuildingName and RoadStreetPostOffice are dropped
                /// when empty, and every other field is always written.
                /// </summary>
                public class ScheduleIEIIIDtlsJSon
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName() { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice() { if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// A long here, while the matching field in ScheduleIEIVDtlsJSon is an int.
                    /// Both serialize as JSON numbers with no zero rule.
                    /// </summary>
                    public long PinCode { get; set; }
                    public long TotRcptVoluntaryContr { get; set; }
                    public long GovtGrants { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
                public List<ScheduleIEIIIDtlsJSon> ScheduleIEIIIDtls { get; set; }
            }
            /// <summary>
            /// Same layout as ScheduleIE_III, but each row carries gross annual receipts instead of
            /// voluntary contributions and grants.
            /// </summary>
            public class ScheduleIE_IVJSon
            {
                public class ScheduleIEIVDtlsJSon
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName() { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice() { if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// An int with no skip rule, so 0 is written.
                    /// </summary>
                    public int PinCode { get; set; }
                    public long GrossAnnualReceipts { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
                public List<ScheduleIEIVDtlsJSon> ScheduleIEIVDtls { get; set; }
            }

            /// <summary>
            /// Schedule HP: a list of properties followed by a pass-through income figure and a
            /// total, both always written.
            /// </summary>
            public class ScheduleHPJSon
            {
                /// <summary>
                /// One property with its address, ownership share, co-owners, tenants and rent
                /// figures.
                /// </summary>
                public class PropertyDetailsJSon
                {
                    /// <summary>
                    /// Address shape with PinCode dropped at 0 and ZipCode dropped when empty. It
                    /// is distinct from the same-named class in PartA_GEN2.
                    /// </summary>
                    public class AddressDetailWithZipCodeJSon
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    }
                    /// <summary>
                    /// One co-owner. PAN, Aadhaar and percentage are each optional; the serial
                    /// number and name are always written.
                    /// </summary>
                    public class CoOwnersJSon
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        public bool ShouldSerializePAN_CoOwner() { if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true; }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner() { if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true; }
                        /// <summary>
                        /// A double that is omitted when it equals 0.
                        /// </summary>
                        public double PercentShareProperty { get; set; }
                        public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty != 0) return true; else return false; }

                    }
                    /// <summary>
                    /// One tenant. PANofTenant, AadhaarofTenant and PANTANofTenant are three
                    /// separate optional keys with their own empty-string checks.
                    /// </summary>
                    public class TenantDetailsJSon
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant() { if (string.IsNullOrEmpty(PANofTenant)) return false; else return true; }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true; }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant() { if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true; }
                    }
                    /// <summary>
                    /// Rent computation figures. All are plain longs, and none is calculated from
                    /// the others here. Only ArrearsUnrealizedRentRcvd is dropped at 0.
                    /// </summary>
                    public class RentdetailsJSon
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        public long LocalTaxes { get; set; }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd != 0) return true; else return false; }
                        public long IncomeOfHP { get; set; }
                    }
                    /// <summary>
                    /// A serial number; the code does not check it for uniqueness or order.
                    /// </summary>
                    public int HPSNo { get; set; }
                    /// <summary>
                    /// No attribute, so a null address is written as JSON null.
                    /// </summary>
                    public AddressDetailWithZipCodeJSon AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    /// <summary>
                    /// The co-owned flag is always written, and the CoOwners list below is dropped
                    /// when null. The code does not enforce agreement between them.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Dropped when 0, so a 100 percent share is written as 100.0 and an unset
                    /// share disappears.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    public bool ShouldSerializeAssessePercentShareProp() { if (AssessePercentShareProp != 0) return true; else return false; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<CoOwnersJSon> CoOwners { get; set; }
                    /// <summary>
                    /// The key keeps the lowercase first letter, "ifLetOut", because the property
                    /// name is used unchanged.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    /// <summary>
                    /// A null tenant list is omitted, and an empty list writes [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TenantDetailsJSon> TenantDetails { get; set; }
                    /// <summary>
                    /// No attribute; a null Rentdetails is written as JSON null.
                    /// </summary>
                    public RentdetailsJSon Rentdetails { get; set; }
                }
                /// <summary>
                /// No attribute on this list, so null is written as "PropertyDetails": null.
                /// </summary>
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
            }
            /// <summary>
            /// Schedule CG: short-term and long-term blocks and a total, none of them computed here
            /// and none with skip rules.
            /// </summary>
            public class ScheduleCGJSon
            {
                /// <summary>
                /// Short-term gains split into two asset blocks plus deemed and pass-through
                /// amounts and a stored total.
                /// </summary>
                public class ShortTermCapGainJSon
                {
                    public class OtherAsset111AApplicableJSon
                    {
                        /// <summary>
                        /// A deduction breakdown for this block only. The long-term blocks define
                        /// their own DeductSec48JSon types with different member names, so none of
                        /// these types can stand in for another.
                        /// </summary>
                        public class DeductSec48JSon
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                        /// <summary>
                        /// All fields are always written, and BalCG is not derived from
                        /// FullConsideration minus deductions in this code.
                        /// </summary>
                        public long FullConsideration { get; set; }
                        public DeductSec48JSon DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalCG { get; set; }
                    }
                    /// <summary>
                    /// Adds four consideration fields for unquoted shares, which the other
                    /// short-term block lacks.
                    /// </summary>
                    public class OtherassetJSon
                    {
                        public class DeductSec48JSon
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48JSon DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        /// <summary>
                        /// The balance key here is BalSCG, while the sibling block uses BalCG; code
                        /// that reads the two must use the matching name.
                        /// </summary>
                        public long BalSCG { get; set; }
                    }
                    /// <summary>
                    /// No attributes here; a null sub-block is written as JSON null.
                    /// </summary>
                    public OtherAsset111AApplicableJSon OtherAsset111AApplicable { get; set; }
                    public OtherassetJSon OtherAsset { get; set; }
                    public long DeemedSTCGDeprAsset { get; set; }
                    public long PassThrIncNatureSTCGTotal { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    public long TotalSTCG { get; set; }
                }
                /// <summary>
                /// Long-term gains. It holds one block with indexed costs, a list of proviso assets
                /// with unindexed costs, one balance block, pass-through amounts and a total.
                /// </summary>
                public class LongTermCapGainJSon
                {
                    public class OtherAssetNoProviso112JSon
                    {
                        /// <summary>
                        /// Member names carry "Indexed", which distinguishes this variant from the
                        /// NoIndex variant further down.
                        /// </summary>
                        public class DeductSec48JSon
                        {
                            public long AquisitCostIndexed { get; set; }
                            public long ImproveCostIndexed { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }

                        public DeductSec48JSon DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long BalLTCGNo112 { get; set; }
                    }
                    /// <summary>
                    /// One proviso asset row with a string proviso marker, consideration,
                    /// deductions and balance.
                    /// </summary>
                    public class AssetProvisoUs112_112AJSon
                    {
                        /// <summary>
                        /// This variant uses the NoIndex cost names.
                        /// </summary>
                        public class DeductSec48JSon
                        {
                            public long AquisitCostNoIndex { get; set; }
                            public long ImproveCostNoIndex { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }

                        }
                        public string AsstProvisoUndrSec112 { get; set; }
                        public long FullConsideration { get; set; }

                        public DeductSec48JSon DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                    }
                    /// <summary>
                    /// A single-value block holding one balance.
                    /// </summary>
                    public class OtherAssetProviso112JSon
                    {
                        public long BalLTCG112 { get; set; }
                    }
                    public OtherAssetNoProviso112JSon OtherAssetNoProviso112 { get; set; }
                    /// <summary>
                    /// The list has no attribute, so a null list is written as null and an empty
                    /// list as [].
                    /// </summary>
                    public List<AssetProvisoUs112_112AJSon> AssetProvisoUs112_112A { get; set; }
                    public OtherAssetProviso112JSon OtherAssetProviso112 { get; set; }
                    public long PassThrIncNatureLTCGTotal { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    public long TotalLTCG { get; set; }

                }
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                public LongTermCapGainJSon LongTermCapGain { get; set; }
                public long IncChargeableHeadCapGain { get; set; }
            }
            /// <summary>
            /// Schedule OS: income other than from own race horses, own race-horse income, and
            /// three date-range blocks.
            /// </summary>
            public class ScheduleOSJSon
            {
                /// <summary>
                /// The main other-sources block. It holds gross dividend and interest lines,
                /// special-rate items, optional detail lists, deductions and a final balance.
                /// </summary>
                public class IncOthThanOwnRaceHorseJSon
                {
                    /// <summary>
                    /// Wrapper with its own nested detail type, distinct from the same-named types
                    /// elsewhere.
                    /// </summary>
                    public class OthersIncJSon
                    {
                        public class OthersIncDtlsJSon
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                        public List<OthersIncDtlsJSon> OthersIncDtls { get; set; }
                    }
                    /// <summary>
                    /// A pass-through source row. SourceAmount is dropped when 0 and
                    /// SourceDescription is always written.
                    /// </summary>
                    public class PTIOthersGrossDtlsJSon
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                        public bool ShouldSerializeSourceAmount() { if (SourceAmount != 0) return true; else return false; }
                    }
                    /// <summary>
                    /// Special-rate block with an always-written total and an optional treaty
                    /// block.
                    /// </summary>
                    public class IncChargblSplRateOSJSon
                    {
                        /// <summary>
                        /// Treaty wrapper around a list that has no attribute.
                        /// </summary>
                        public class NRIOsDTAAJSon
                        {
                            /// <summary>
                            /// One treaty row. TaxRescertifiedFlag is dropped when empty and
                            /// ApplicableRate when 0; the other fields are always written.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJSon
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                /// <summary>
                                /// The key is lowercase "countryname", exactly as declared, and
                                /// sits beside CountryCode.
                                /// </summary>
                                public string countryname { get; set; }
                                public string CountryCode { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// Rates are longs, so they are written and read as whole numbers.
                                /// </summary>
                                public long RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }

                                public bool ShouldSerializeTaxRescertifiedFlag() { if (string.IsNullOrEmpty(TaxRescertifiedFlag)) return false; else return true; }
                                public string ItemNoincl { get; set; }
                                public long RateAsPerITAct { get; set; }
                                public long ApplicableRate { get; set; }
                                public bool ShouldSerializeApplicableRate() { if (ApplicableRate != 0) return true; else return false; }
                            }
                            /// <summary>
                            /// The inner list has no attribute, so a null list is written as null.
                            /// </summary>
                            public List<NRIDTAADtlsSchOSJSon> NRIDTAADtlsSchOS { get; set; }
                        }
                        /// <summary>
                        /// Always written, even when NRIOsDTAA is null.
                        /// </summary>
                        public long TotalOSGrossChargblSplRate { get; set; }
                        /// <summary>
                        /// A null treaty block is omitted.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public NRIOsDTAAJSon NRIOsDTAA { get; set; }
                    }
                    /// <summary>
                    /// A plain source row with no skip rule on SourceAmount, unlike
                    /// PTIOthersGrossDtlsJSon above.
                    /// </summary>
                    public class OthersGrossDtlsJSon
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// Deduction amounts with a stored total; nothing is summed here.
                    /// </summary>
                    public class DeductionsJSon
                    {
                        public long Expenses { get; set; }
                        public long Depreciation { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long TotDeductions { get; set; }
                    }
                    /// <summary>
                    /// These income lines are plain longs with no skip rules, so every one appears
                    /// in the output, 0 included.
                    /// </summary>
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// Tot562x is stored separately and is not summed from the five lines after it.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long IncDisallwnExmpUs10 { get; set; }
                    public long AnyOtherIncome { get; set; }
                    /// <summary>
                    /// A null OthersInc is dropped.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthersIncJSon OthersInc { get; set; }
                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBE { get; set; }
                    public long CashCreditsUs68 { get; set; }
                    public long UnExplndInvstmntsUs69 { get; set; }
                    public long UnExplndMoneyUs69A { get; set; }
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    public long UnExplndExpndtrUs69C { get; set; }
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                    /// <summary>
                    /// OthersGross is always written; the OthersGrossDtls list is dropped when
                    /// null.
                    /// </summary>
                    public long OthersGross { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJSon> OthersGrossDtls { get; set; }
                    /// <summary>
                    /// The pass-through amount is always written; the list and special-rate block
                    /// below are each dropped when null.
                    /// </summary>
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJSon> PTIOthersGrossDtls { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJSon IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// No attribute; a null Deductions is written as JSON null.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long BalanceNoRaceHorse { get; set; }
                }
                /// <summary>
                /// Own race-horse income. Five longs, always written.
                /// </summary>
                public class IncFromOwnHorseJSon
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long BalanceOwnRaceHorse { get; set; }
                }
                /// <summary>
                /// DividendIncUs115BBDAJSon, IncFrmLotteryJSon and DividendDTAAJson each hold one
                /// DateRange of the shared type below, so a change to that type changes all three
                /// outputs.
                /// </summary>
                public class DividendIncUs115BBDAJSon
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class IncFrmLotteryJSon
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendDTAAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                /// <summary>
                /// Five period amounts named as they stand. All are longs and always written.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Up16Of6To15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                /// <summary>
                /// None of these top-level OS properties has an attribute, so any that is null is
                /// written as JSON null.
                /// </summary>
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }
                public DividendIncUs115BBDAJSon DividendIncUs115BBDA { get; set; }
                public IncFrmLotteryJSon IncFrmLottery { get; set; }
                public DividendDTAAJson DividendDTAA { get; set; }
            }
            /// <summary>
            /// Schedule OA: business-nature list, branch count, accounting method answers and stock
            /// valuation.
            /// </summary>
            public class ScheduleOAJSon
            {
                /// <summary>
                /// Wraps one NatureOfBusiness list. The inner list has no attribute.
                /// </summary>
                public class NatOfBusJSon
                {
                    /// <summary>
                    /// A code and a trade name, both always written.
                    /// </summary>
                    public class NatureOfBusinessJSon
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }

                    }
                    public List<NatureOfBusinessJSon> NatureOfBusiness { get; set; }
                }
                /// <summary>
                /// Stock valuation answers with an effect amount that is always written, even when
                /// 0.
                /// </summary>
                public class MethodOfValClgStkJSon
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                }
                public string IncUnHeadBPFlag { get; set; }
                /// <summary>
                /// A null NatOfBus list is omitted, and an empty list writes [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<NatOfBusJSon> NatOfBus { get; set; }
                /// <summary>
                /// An int written even when 0.
                /// </summary>
                public int NumberOfBranches { get; set; }
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                /// <summary>
                /// Always written, regardless of ChangeInAcctMethFlg.
                /// </summary>
                public long ProfDeviatDueAcctMeth { get; set; }
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }
            }
            /// <summary>
            /// Business income schedule: a general block, speculative block, specified-business
            /// block, total and an income-chargeable block.
            /// </summary>
            public class CorpScheduleBPJSon
            {
                /// <summary>
                /// A long chain of profit adjustments. Every field is stored as given, and no
                /// intermediate result is recomputed here.
                /// </summary>
                public class BusinessIncOthThanSpecJSon
                {
                    /// <summary>
                    /// Four exempt-income amounts with a stored total.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }
                    }
                    /// <summary>
                    /// Three deemed-profit amounts and a stored total. This object is dropped from
                    /// output when null.
                    /// </summary>
                    public class DeemedProfitBusUsJSon
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    public long ExpDebToPLOthHeads { get; set; }
                    public long ExpDebToPLExemptInc { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long Total33ABto35ABB { get; set; }
                    public long DeemIncUs33AB { get; set; }
                    public long DeemIncUs33ABA { get; set; }
                    public long DeemIncUs35ABB { get; set; }
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long SalaryExpDisallowPL { get; set; }
                    public long BonusExpDisallowPL { get; set; }
                    public long CommissionExpDisallowPL { get; set; }
                    public long InterestExpDisallowPL { get; set; }
                    public long OthersExpDisallowPL { get; set; }
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public long DeductUs32_1_iii { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// A null DeemedProfitBusUs omits the key.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }

                }
                /// <summary>
                /// Four speculative-business adjustment amounts, always written.
                /// </summary>
                public class SpecBusinessIncJSon
                {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                /// <summary>
                /// Specified-business amounts plus an optional sub-section detail object.
                /// </summary>
                public class IncSpecifiedBusinessJSon
                {
                    /// <summary>
                    /// A single string wrapped in its own object.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusFinal { get; set; }
                    /// <summary>
                    /// A null DedUs35ADSubSec5Dtls is omitted.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DedUs35ADSubSec5DtlsJSon DedUs35ADSubSec5Dtls { get; set; }
                }
                /// <summary>
                /// Two amounts, always written.
                /// </summary>
                public class IncChargbleUs11_4JSon
                {
                    public long IncFromBusUndertaking { get; set; }
                    public long IncChargbleToTax { get; set; }

                }
                /// <summary>
                /// No attributes; a null sub-block is written as JSON null.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                public IncChargbleUs11_4JSon IncChargbleUs11_4 { get; set; }
            }
            /// <summary>
            /// Schedule CYLA: current-year loss set-off. Each head is a wrapper holding an IncCYLA
            /// object, and three total blocks follow.
            /// </summary>
            public class ScheduleCYLAJSon
            {

                /// <summary>
                /// The house-property head uses IncCYLAJSon, which lists business and other-source
                /// set-offs but no house-property set-off.
                /// </summary>
                public class HPJSon
                {
                    public IncCYLAJSon IncCYLA { get; set; }
                }

                /// <summary>
                /// The three business heads share BusIncCYLAJson, which lists house-property and
                /// other-source set-offs but no business set-off.
                /// </summary>
                public class BusProfExclSpecProfJSon
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public class SpeculationIncomeJSon
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                public class SpecifiedBusIncomeJSon
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// STCG, LTCG and ProfitFrmRaceHorse reuse IncCYLAJSon, so they take the same pair
                /// of set-off fields as the house-property head.
                /// </summary>
                public class STCGJSon
                {
                    public IncCYLAJSon IncCYLA { get; set; }
                }
                public class LTCGJSon
                {
                    public IncCYLAJSon IncCYLA { get; set; }
                }
                /// <summary>
                /// Other sources uses OSIncCYLAJson, which lists house-property and business
                /// set-offs.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJSon
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }

                public class ProfitFrmRaceHorseJSon
                {
                    public IncCYLAJSon IncCYLA { get; set; }
                }
                /// <summary>
                /// The loss totals, the set-off totals and the remainders sit in three separate
                /// blocks. None of them is derived from the head rows here.
                /// </summary>
                public class TotalCurYrJSon
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }
                public class TotalLossSetOffJSon
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                public class LossRemAftSetOffJSon
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
                /// <summary>
                /// Income before set-off, two set-off amounts and income after set-off, all stored
                /// values.
                /// </summary>
                public class IncCYLAJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// No attribute on any head or total; a null one is written as JSON null.
                /// </summary>
                public HPJSon HP { get; set; }
                public BusProfExclSpecProfJSon BusProfExclSpecProf { get; set; }
                public SpeculationIncomeJSon SpeculationIncome { get; set; }
                public SpecifiedBusIncomeJSon SpecifiedBusIncome { get; set; }
                public STCGJSon STCG { get; set; }
                public LTCGJSon LTCG { get; set; }
                public OthSrcExclRaceHorseLotteryJSon OthSrcExclRaceHorseLottery { get; set; }
                public ProfitFrmRaceHorseJSon ProfitFrmRaceHorse { get; set; }
                public TotalCurYrJSon TotalCurYr { get; set; }
                public TotalLossSetOffJSon TotalLossSetOff { get; set; }
                public LossRemAftSetOffJSon LossRemAftSetOff { get; set; }

            }
            /// <summary>
            /// Schedule PTI: a list of pass-through entries with income and TDS split by head.
            /// </summary>
            public class SchedulePTIJSon
            {
                /// <summary>
                /// One entry. BusinessName is declared as long and is written as a JSON number;
                /// BusinessPAN is a string.
                /// </summary>
                public class SchedulePTIDtlsJSon
                {
                    /// <summary>
                    /// Income amount and TDS pair for house property.
                    /// </summary>
                    public class IncFromHPJSon
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Short-term and long-term pairs, each in its own object type.
                    /// </summary>
                    public class CapitalGainsPTIJSon
                    {
                        public class ShortTermCGJSon
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        public class LongTermCGJSon
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        public ShortTermCGJSon ShortTermCG { get; set; }
                        public LongTermCGJSon LongTermCG { get; set; }
                    }
                    /// <summary>
                    /// Claimed-income block with a total, a single 23FBB entry, and two
                    /// section-coded entries.
                    /// </summary>
                    public class IncClmdPTIJSon
                    {
                        public class TotalSec23FBBJSon
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }

                        }
                        public class Sec23FBBJSon
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// Section-coded entry. Its nested amounts type shares its name with the
                        /// one inside SecCIncExmptDtlJSon, but the two are distinct types.
                        /// </summary>
                        public class SecBIncExmptDtlJSon
                        {
                            public class SecBCIncExmptDtlJSon
                            {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }

                            }
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJSon SecBCIncExmptDtl { get; set; }
                        }
                        public class SecCIncExmptDtlJSon
                        {
                            public class SecBCIncExmptDtlJSon
                            {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                            }
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJSon SecBCIncExmptDtl { get; set; }
                        }


                        public TotalSec23FBBJSon TotalSec23FBB { get; set; }
                        public Sec23FBBJSon Sec23FBB { get; set; }
                        public SecBIncExmptDtlJSon SecBIncExmptDtl { get; set; }
                        public SecCIncExmptDtlJSon SecCIncExmptDtl { get; set; }

                    }
                    public class IncOthSrcJSOn
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    public long BusinessName { get; set; }
                    /// <summary>
                    /// No attribute on anything in this entry, so nulls are written as null.
                    /// </summary>
                    public string BusinessPAN { get; set; }
                    public IncFromHPJSon IncFromHP { get; set; }
                    public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }
                    public IncClmdPTIJSon IncClmdPTI { get; set; }
                    public IncOthSrcJSOn IncOthSrc { get; set; }
                }
                /// <summary>
                /// No attribute; a null list is written as null.
                /// </summary>
                public List<SchedulePTIDtlsJSon> SchedulePTIDtls { get; set; }
            }
            /// <summary>
            /// Schedule SI: special-rate rows and two totals, both stored as doubles.
            /// </summary>
            public class ScheduleSIJSon
            {
                public class SplCodeRateTaxJSon
                {
                    /// <summary>
                    /// Declared as object, so Json.NET writes whatever runtime value is assigned.
                    /// On reading, a JSON string or number comes back as a primitive of that kind,
                    /// and an object or array as a JToken.
                    /// </summary>
                    public object SecCode { get; set; }
                    /// <summary>
                    /// A double that is always written, with no zero rule.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// SplTaxIncome is dropped at 0; the other amounts in the row are always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome() { if (SplTaxIncome != 0) return true; else return false; }
                    public long SplRateIncTax { get; set; }
                }
                /// <summary>
                /// A null list omits the key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }
                /// <summary>
                /// Doubles, unlike most totals, so Json.NET writes 500 as 500.0.
                /// </summary>
                public double TotSplRateInc { get; set; }
                public double TotSplRateIncTax { get; set; }
            }
            /// <summary>
            /// Schedule 115TD: asset and liability values, accreted income, interest, a specified
            /// date, net payable and an optional deposit block.
            /// </summary>
            public class Schedule115TDJSon
            {
                /// <summary>
                /// Wraps a list of deposit rows; the inner list has no attribute.
                /// </summary>
                public class DepositofTaxAccIncJSon
                {
                    public class DepositofTaxAccIncDtlsJSon
                    {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        /// <summary>
                        /// A long here, while ScheduleIT stores BSRCode as a string. The two keys
                        /// share a name but carry different JSON types.
                        /// </summary>
                        public long BSRCode { get; set; }
                        public string SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }

                    public List<DepositofTaxAccIncDtlsJSon> DepositofTaxAccIncDtls { get; set; }
                }
                /// <summary>
                /// These values are stored as given; NetValAsst and FMVTotal are not computed here.
                /// </summary>
                public long FMVTotTrustInst { get; set; }
                public long LessTotLiaTrustInst { get; set; }
                public long NetValAsst { get; set; }
                public long FMVAsstAcqrdRfrdSec101 { get; set; }
                public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                public long FMVTotal { get; set; }
                public long LiabilityRespectofAsset4Above { get; set; }
                public long AccretedIncomeSection115TD { get; set; }
                public long AddIncPay115TDMarginalRate { get; set; }
                public long InterestPayable115TE { get; set; }
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Dropped when SpecifiedDateUs115TD is null or empty.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD() { if (string.IsNullOrEmpty(SpecifiedDateUs115TD)) return false; else return true; }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// A null DepositofTaxAccInc is omitted.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DepositofTaxAccIncJSon DepositofTaxAccInc { get; set; }
            }
            /// <summary>
            /// Schedule FSI: per-country rows of foreign income split by head, with a country-wise
            /// total.
            /// </summary>
            public class ScheduleFSIJSon
            {
                /// <summary>
                /// One country row with identity strings, four head blocks and a total block.
                /// </summary>
                public class ScheduleFSIDtlsJSon
                {
                    /// <summary>
                    /// The four head classes from here down have identical members but are distinct
                    /// types, so one cannot be assigned to another property.
                    /// </summary>
                    public class IncFromHPJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    public class IncFromBusinessJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    public class IncCapGainJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    public class IncOthSrcJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    /// <summary>
                    /// This total has the four amounts without the relief-section string.
                    /// </summary>
                    public class TotalCountryWiseJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }

                    }
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public IncFromHPJSon IncFromHP { get; set; }
                    public IncFromBusinessJSon IncFromBusiness { get; set; }
                    public IncCapGainJSon IncCapGain { get; set; }
                    public IncOthSrcJSon IncOthSrc { get; set; }
                    public TotalCountryWiseJSon TotalCountryWise { get; set; }

                }

                /// <summary>
                /// No attribute; a null list is written as null.
                /// </summary>
                public List<ScheduleFSIDtlsJSon> ScheduleFSIDtls { get; set; }
            }
            /// <summary>
            /// Schedule TR: per-country relief rows followed by totals, a paid-outside flag and two
            /// optional refund fields.
            /// </summary>
            public class ScheduleTR1JSon
            {
                /// <summary>
                /// One country row with six fields and no skip rules.
                /// </summary>
                public class ScheduleTRJSon
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                }
                /// <summary>
                /// No attribute; a null list is written as "ScheduleTR": null.
                /// </summary>
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// Always written, while AmtTaxRefunded and AssmtYrTaxRelief are each dropped when
                /// empty or 0.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                public bool ShouldSerializeAmtTaxRefunded() { if (AmtTaxRefunded != 0) return true; else return false; }
                public string AssmtYrTaxRelief { get; set; }
                public bool ShouldSerializeAssmtYrTaxRelief() { if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true; }

            }

            /// <summary>
            /// These four section properties carry no attribute, so a null one is written as JSON
            /// null rather than dropped.
            /// </summary>
            public CreationInfoJSon CreationInfo { get; set; }
            public Form_ITR7JSon Form_ITR7 { get; set; }
            public PartA_GEN1JSon PartA_GEN1 { get; set; }
            public PartA_GEN2JSon PartA_GEN2 { get; set; }

            /// <summary>
            /// This and most of the schedule properties below drop their key when null. Leaving one
            /// null is how a schedule is left out of the document.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITRScheduleIJSon ITRScheduleI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITRScheduleJJSon ITRScheduleJ { get; set; }
            /// <summary>
            /// ITRScheduleK has no attribute and is written as null when unset.
            /// </summary>
            public ITRScheduleKJSon ITRScheduleK { get; set; }
            /// <summary>
            /// An attribute applies to the next member even across a blank line, so this one
            /// governs ScheduleLA.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public ScheduleLAJSon ScheduleLA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public ScheduleETJSon ScheduleET { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleVCJSon ScheduleVC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleAIJSon ScheduleAI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleERJSon ScheduleER { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleECJSon ScheduleEC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IJSon ScheduleIE_I { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IIJSon ScheduleIE_II { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IIIJSon ScheduleIE_III { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIE_IVJSon ScheduleIE_IV { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleHPJSon ScheduleHP { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public ScheduleCGJSon ScheduleCG { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleOSJSon ScheduleOS { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public ScheduleOAJSon ScheduleOA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public CorpScheduleBPJSon CorpScheduleBP { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public ScheduleCYLAJSon ScheduleCYLA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public SchedulePTIJSon SchedulePTI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleSIJSon ScheduleSI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public Schedule115TDJSon Schedule115TD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

            public ScheduleFSIJSon ScheduleFSI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleTR1JSon ScheduleTR1 { get; set; }
            /// <summary>
            /// ScheduleFAJSon and the types after it are declared in ITR7MainJson, not in ITR7JSon.
            /// They are still visible here by simple name because nested classes can see members of
            /// their enclosing class.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleFAJSon ScheduleFA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleSHJSon ScheduleSH { get; set; }
            /// <summary>
            /// PartB_TI and PartB_TTI have no attribute; when null each is written as JSON null.
            /// </summary>
            public PartB_TIJSon PartB_TI { get; set; }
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
            /// Verification has no attribute, so a null value is written as JSON null.
            /// </summary>
            public VerificationJSon Verification { get; set; }
        }

        /// <summary>
        /// Foreign-asset schedule holding ten lists. Each is omitted when null and written as []
        /// when empty.
        /// </summary>
        public class ScheduleFAJSon
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
        }
        /// <summary>
        /// Foreign bank row. All strings and longs are always written, with no skip rules.
        /// </summary>
        public class DetailsForiegnBankJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string Bankname { get; set; }
            public string AddressOfBank { get; set; }
            public string ZipCode { get; set; }
            public string ForeignAccountNumber { get; set; }
            public string OwnerStatus { get; set; }
            public string AccOpenDate { get; set; }
            /// <summary>
            /// Balances and interest are longs, written even when 0.
            /// </summary>
            public long PeakBalanceDuringYear { get; set; }
            public long ClosingBalance { get; set; }
            public long IntrstAccured { get; set; }
        }
        /// <summary>
        /// Custodial account row with twelve always-written fields.
        /// </summary>
        public class DtlsForeignCustodialAccJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string FinancialInstName { get; set; }
            public string FinancialInstAddress { get; set; }
            public string ZipCode { get; set; }
            public string AccountNumber { get; set; }
            public string Status { get; set; }
            public string AccOpenDate { get; set; }
            public long PeakBalanceDuringPeriod { get; set; }
            public long ClosingBalance { get; set; }
            public long GrossAmtPaidCredited { get; set; }
            public string NatureOfAmount { get; set; }
        }
        /// <summary>
        /// Equity and debt interest row. The money fields are longs with no skip rules.
        /// </summary>
        public class DtlsForeignEquityDebtInterestJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string NameOfEntity { get; set; }
            public string AddressOfEntity { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfEntity { get; set; }
            public string InterestAcquiringDate { get; set; }
            public long InitialValOfInvstmnt { get; set; }
            public long PeakBalanceDuringPeriod { get; set; }
            public long ClosingBalance { get; set; }
            public long TotGrossAmtPaidCredited { get; set; }
            public long TotGrossProceeds { get; set; }
        }
        /// <summary>
        /// Insurance contract row with two amounts.
        /// </summary>
        public class DtlsForeignCashValueInsuranceJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string FinancialInstName { get; set; }
            public string FinancialInstAddress { get; set; }
            public string ZipCode { get; set; }
            public string ContractDate { get; set; }
            public long CashValOrSurrenderVal { get; set; }
            public long TotGrossAmtPaidCredited { get; set; }
        }
        /// <summary>
        /// Financial-interest row. IncTaxSch and IncTaxSchNo are both strings, so the schedule
        /// number is not checked as a number.
        /// </summary>
        public class DetailsFinancialInterestJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfEntity { get; set; }
            public string NameOfEntity { get; set; }
            public string AddressOfEntity { get; set; }
            public string NatureOfInt { get; set; }
            public string DateHeld { get; set; }
            public long TotalInvestment { get; set; }
            public long IncFromInt { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }
        }
        /// <summary>
        /// Immovable property row with the same income and schedule tail as the financial-interest
        /// row.
        /// </summary>
        public class DetailsImmovablePropertyJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string AddressOfProperty { get; set; }
            public string Ownership { get; set; }
            public string DateOfAcq { get; set; }
            public long TotalInvestment { get; set; }
            public long IncDrvProperty { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }
        }
        /// <summary>
        /// Other-asset row; same tail as above.
        /// </summary>
        public class DetailsOthAssetsJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfAsset { get; set; }
            public string Ownership { get; set; }
            public string DateOfAcq { get; set; }
            public long TotalInvestment { get; set; }
            public long IncDrvAsset { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }
        }
        /// <summary>
        /// Signing-authority row. IncAccuredTaxFlag is a string and is not tied by code to the
        /// amount fields.
        /// </summary>
        public class DetailsOfAccntsHvngSigningAuthJSon
        {
            public string NameOfInstitution { get; set; }
            public string AddressOfInstitution { get; set; }
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameMentionedInAccnt { get; set; }
            public string InstitutionAccountNumber { get; set; }
            public long PeakBalanceOrInvestment { get; set; }
            public string IncAccuredTaxFlag { get; set; }
            public long IncAccuredInAcc { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        }
        /// <summary>
        /// Foreign-trust row with name and address pairs for the trust, other trustees, settlor and
        /// beneficiaries.
        /// </summary>
        public class DetailsOfTrustOutIndiaTrusteeJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameOfTrust { get; set; }
            public string AddressOfTrust { get; set; }
            public string NameOfOtherTrustees { get; set; }
            public string AddressOfOtherTrustees { get; set; }
            public string NameOfSettlor { get; set; }
            public string AddressOfSettlor { get; set; }
            public string NameOfBeneficiaries { get; set; }
            public string AddressOfBeneficiaries { get; set; }
            public string DateHeld { get; set; }
            public string IncDrvTaxFlag { get; set; }
            public long IncDrvFromTrust { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        }
        /// <summary>
        /// Other-sources row with income, flag and offered-schedule fields.
        /// </summary>
        public class DetailsOfOthSourcesIncOutsideIndiaJSon
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameOfPerson { get; set; }
            public string AddressOfPerson { get; set; }
            public long IncDerived { get; set; }
            public string NatureOfInc { get; set; }
            public string IncDrvTaxFlag { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        }
        /// <summary>
        /// Schedule SH holds one shareholding block. The property has no attribute, so a null block
        /// is written as null.
        /// </summary>
        public class ScheduleSHJSon
        {
            /// <summary>
            /// Three shareholder lists, each omitted when null.
            /// </summary>
            public class ShrhldngUnlistedCompanyJSon
            {
                /// <summary>
                /// Shareholder at the end of the year. Aadhaar is dropped when empty, and every
                /// other field is always written.
                /// </summary>
                public class DtlsSHEndPreviousYearUCJSon
                {
                    public string ShareholderName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public string AcquisitionDate { get; set; }
                    public long NumberOfSharesHeld { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long IssuePricePerShare { get; set; }
                    public long AmountReceived { get; set; }
                }
                /// <summary>
                /// Share application row. ShareTypeOthers and Aadhaar are optional; the rest are
                /// always written.
                /// </summary>
                public class DtlsEquityShareEndPrvYrJSon
                {
                    public string ApplicantName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string ShareTypeOthers { get; set; }
                    public bool ShouldSerializeShareTypeOthers() { if (string.IsNullOrEmpty(ShareTypeOthers)) return false; else return true; }
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public string ApplicationDate { get; set; }
                    public long NumberOfSharesApplied { get; set; }
                    public long ApplicationMoneyReceived { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long ProposedIssuePrice { get; set; }
                }
                /// <summary>
                /// Shareholder who ceased during the year. Aadhaar and NewShareholderAadhaar are
                /// optional; NewShareholderPAN is always written.
                /// </summary>
                public class SHDtlsAnyTimePrevYearUCJSon
                {
                    public string ShareholderName { get; set; }
                    public string ResidentialStatus { get; set; }
                    public string ShareType { get; set; }
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public long NumberOfSharesHeld { get; set; }
                    public long FaceValuePerShare { get; set; }
                    public long IssuePricePerShare { get; set; }
                    public long AmountReceived { get; set; }
                    public string AcquisitionDate { get; set; }
                    public string CeaseShareholderDate { get; set; }
                    public string CessationMode { get; set; }
                    public string NewShareholderPAN { get; set; }
                    public string NewShareholderAadhaar { get; set; }
                    public bool ShouldSerializeNewShareholderAadhaar() { if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false; else return true; }
                }
                /// <summary>
                /// Each list in this block writes no key when null and [] when empty.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DtlsSHEndPreviousYearUCJSon> DtlsSHEndPreviousYearUC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DtlsEquityShareEndPrvYrJSon> DtlsEquityShareEndPrvYr { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<SHDtlsAnyTimePrevYearUCJSon> SHDtlsAnyTimePrevYearUC { get; set; }
            }
            public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
        }
        /// <summary>
        /// Part B total-income computation: contributions, deductions, additions, exemptions, head
        /// incomes and aggregate figures. Every amount is a plain long that is stored, not
        /// computed.
        /// </summary>
        public class PartB_TIJSon
        {
            /// <summary>
            /// Wraps one total inside a nested object.
            /// </summary>
            public class VoluntaryContributionsJSon
            {
                public long TotIncFromVC { get; set; }
            }
            public long VcCorpusSec11 { get; set; }
            public VoluntaryContributionsJSon VoluntaryContributions { get; set; }
            public long AggregateIncomeUs1112 { get; set; }
            /// <summary>
            /// Application and deduction amounts with two optional date fields and one optional
            /// number.
            /// </summary>
            public class TIDeductionsJSon
            {
                public long AmtAppliedtForCharitablePurpose { get; set; }
                public long AmtAppliedForRelegiousPurposeUs111A { get; set; }
                public long AmtAppForCharitablePurposeRepayment { get; set; }
                public long AmtDeemedForCharitable { get; set; }
                /// <summary>
                /// ExercisedBfDueDateFlag is always written, while DateOfFurnishing is dropped when
                /// empty.
                /// </summary>
                public string ExercisedBfDueDateFlag { get; set; }
                public string DateOfFurnishing { get; set; }
                public bool ShouldSerializeDateOfFurnishing() { if (string.IsNullOrEmpty(DateOfFurnishing)) return false; else return true; }
                public long AmtAccumulatedForCharitable { get; set; }
                public long AmtFulfilledUs11_2 { get; set; }
                public long AmtForCharitableUs111 { get; set; }
                /// <summary>
                /// A long dropped at 0, paired with a date string dropped when empty. Each is
                /// checked separately.
                /// </summary>
                public long AmtForCharitableUs111Number { get; set; }
                public bool ShouldSerializeAmtForCharitableUs111Number() { if (AmtForCharitableUs111Number != 0) return true; else return false; }
                public string AmtForCharitableUs111Date { get; set; }
                public bool ShouldSerializeAmtForCharitableUs111Date() { if (string.IsNullOrEmpty(AmtForCharitableUs111Date)) return false; else return true; }
                /// <summary>
                /// TotalDeductions is stored as given and is not summed here.
                /// </summary>
                public long TotalDeductions { get; set; }
            }
            public TIDeductionsJSon TIDeductions { get; set; }
            /// <summary>
            /// Additions block with an exemption sub-object and a stored total.
            /// </summary>
            public class TIAdditionsJSon
            {
                public class ExemptionUs11_13DtlJSon
                {
                    public long AnonymousDonationVC { get; set; }
                    public long OtherThanAD { get; set; }
                }
                public long IncChargeableUs11_1B { get; set; }
                public long IncChargeableUs11_3 { get; set; }
                public ExemptionUs11_13DtlJSon ExemptionUs11_13Dtl { get; set; }
                public long IncChargeableUs12_2 { get; set; }
                public long AmtDsllwblUs111RWS40AIA { get; set; }
                public long AmtDsllwblUs111RWS40A3 { get; set; }
                public long TotalAdditions { get; set; }
            }
            public TIAdditionsJSon TIAdditions { get; set; }
            public long IncChargeableUs11_4 { get; set; }
            public long TotalTI { get; set; }
            /// <summary>
            /// The exemption totals are set independently of the individual exemption lines that
            /// follow them.
            /// </summary>
            public long TotExemptionUs10_21to29 { get; set; }
            public long ExemptionUs1021 { get; set; }
            public long ExemptionUs10_22B { get; set; }
            public long ExemptionUs10_23A { get; set; }
            public long ExemptionUs10_23AAA { get; set; }
            public long ExemptionUs10_23B { get; set; }
            public long ExemptionUs10_23EC { get; set; }
            public long ExemptionUs10_23ED { get; set; }
            public long ExemptionUs10_23EE { get; set; }
            public long ExemptionUs10_29A { get; set; }
            public long TotExemptionUs10_23Cto10_47 { get; set; }
            public long ExemptionUs10_23Ciiiab { get; set; }
            public long ExemptionUs10_23Ciiiac { get; set; }
            public long ExemptionUs10_23Ciiiad { get; set; }
            public long ExemptionUs10_23Ciiiae { get; set; }
            public long ExemptionUs10_23D { get; set; }
            public long ExemptionUs10_23DA { get; set; }
            public long ExemptionUs10_23FB { get; set; }
            public long ExemptionUs10_24 { get; set; }
            public long ExemptionUs10_46 { get; set; }
            public long ExemptionUs10_47 { get; set; }
            public long ExemptionOtherthenUs10 { get; set; }
            public long IncomeChargeable11_3 { get; set; }
            public long ExemptionUs13_A { get; set; }
            public long ExemptionUs13_B { get; set; }
            public long IncomeFromHP { get; set; }
            /// <summary>
            /// Wraps one business total inside a nested object.
            /// </summary>
            public class ProfBusGainJSon
            {
                public long ProfGainNoSpecBus { get; set; }
            }
            public ProfBusGainJSon ProfBusGain { get; set; }
            /// <summary>
            /// Short-term and long-term totals in separate wrappers, plus an overall total that the
            /// caller sets.
            /// </summary>
            public class CapGainJSon
            {
                public class ShortTermJSon
                {
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJSon
                {
                    public long TotalLongTerm { get; set; }
                }

                public ShortTermJSon ShortTerm { get; set; }
                public LongTermJSon LongTerm { get; set; }
                public long TotalCapGains { get; set; }
            }
            public CapGainJSon CapGain { get; set; }
            public class IncFromOSJSon
            {
                public long TotIncFromOS { get; set; }
            }
            public IncFromOSJSon IncFromOS { get; set; }
            public long TotIncNotPart7And11Abv { get; set; }
            /// <summary>
            /// Gross, loss, gross total, total and aggregate figures are separate stored values;
            /// the class does no subtraction or addition between them.
            /// </summary>
            public long GrossIncome { get; set; }
            public long CurrentYearLoss { get; set; }
            public long GrossTotalIncome { get; set; }
            public long IncChargeTaxSplRate111A112 { get; set; }
            public long TotalIncome { get; set; }
            public long IncChargeableTaxSplRates { get; set; }
            public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
            public long AggregateIncome { get; set; }
            public long DonationsUs115BBC { get; set; }
            public long IncChrgbleMaxMarginalRates { get; set; }
        }
        /// <summary>
        /// Part B tax computation, payments and refund, plus a foreign-asset flag.
        /// </summary>
        public class PartB_TTIJSon
        {
            /// <summary>
            /// Tax payable, surcharges, cess, relief, interest and aggregate liability. All are
            /// stored longs.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
                /// <summary>
                /// Components of tax on total income with a stored result.
                /// </summary>
                public class TaxPayableOnTIJSon
                {
                    public long TaxAtNormalRates { get; set; }
                    public long TaxAtSpecialRates { get; set; }
                    public long DonationUs115BC { get; set; }
                    public long TaxAtMarginalRate { get; set; }
                    public long RebateOnAgricultureInc { get; set; }
                    public long TaxPayableOnTotInc { get; set; }
                }
                /// <summary>
                /// Two relief amounts and a stored total.
                /// </summary>
                public class TaxReliefJSon
                {
                    public long Section90 { get; set; }
                    public long Section91 { get; set; }
                    public long TotTaxRelief { get; set; }

                }
                /// <summary>
                /// Interest and fee amounts with a stored total.
                /// </summary>
                public class IntrstPayJSon
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                    public long TotalIntrstPay { get; set; }

                }
                /// <summary>
                /// No attribute; a null TaxPayableOnTI is written as JSON null.
                /// </summary>
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public TaxReliefJSon TaxRelief { get; set; }
                public long NetTaxLiability { get; set; }
                public IntrstPayJSon IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
            }
            /// <summary>
            /// Taxes paid and the balance payable.
            /// </summary>
            public class TaxPaidJSon
            {
                public class TaxesPaidJSon
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    public long TotalTaxesPaid { get; set; }
                }
                public TaxesPaidJSon TaxesPaid { get; set; }

                /// <summary>
                /// Stored, not derived from TotalTaxesPaid.
                /// </summary>
                public long BalTaxPayable { get; set; }
            }
            /// <summary>
            /// Refund figures plus bank account details.
            /// </summary>
            public class RefundJSon
            {
                public class BankAccountDtlsJSon
                {
                    /// <summary>
                    /// Domestic bank row with five strings, always written.
                    /// </summary>
                    public class AddtnlBankDetailsJSon
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForDigitalRcptPymnt { get; set; }
                        public string UseForRefund { get; set; }
                    }
                    /// <summary>
                    /// CountryCode is a long here, while country codes elsewhere are strings, so it
                    /// is written as a JSON number.
                    /// </summary>
                    public class ForeignBankDetailsJSon
                    {
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        public long CountryCode { get; set; }
                        public string IBAN { get; set; }
                    }

                    /// <summary>
                    /// Always written, while the two account lists below are each dropped when
                    /// null.
                    /// </summary>
                    public string BankDtlsFlag { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<AddtnlBankDetailsJSon> AddtnlBankDetails { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
                }
                /// <summary>
                /// Both refund amounts are always written, even when 0.
                /// </summary>
                public long RefundDue { get; set; }
                public long NetTaxPyblOn115TDInc { get; set; }
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }
            public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
            public TaxPaidJSon TaxPaid { get; set; }
            public RefundJSon Refund { get; set; }
            /// <summary>
            /// Always written, even when null.
            /// </summary>
            public string AssetOutsideIndiaFlg { get; set; }

        }
        /// <summary>
        /// Schedule IT: tax payment rows and a total the caller sets.
        /// </summary>
        public class ScheduleITJSon
        {
            public class TaxPaymentJSon
            {
                /// <summary>
                /// BSRCode is a string here, so leading characters are kept as typed. SrlNoOfChaln
                /// is a long.
                /// </summary>
                public string BSRCode { get; set; }
                public string DateDep { get; set; }
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }

            /// <summary>
            /// A null list omits the key.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<TaxPaymentJSon> TaxPayment { get; set; }
            public long TotalTaxPayments { get; set; }
        }
        /// <summary>
        /// Schedule TDS2: deduction rows with an always-written total.
        /// </summary>
        public class ScheduleTDS2JSon
        {
            public class TDSOthThanSalaryDtlsJSon
            {
                /// <summary>
                /// Deducted and claimed amounts. Most are dropped at 0, and the spouse or
                /// other-person PAN is dropped when empty.
                /// </summary>
                public class TaxDeductCreditDtlsJSon
                {
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                    /// <summary>
                    /// TaxClaimedOwnHands has no skip rule and is written even when 0.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
                }
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                /// <summary>
                /// A long that is dropped at 0, paired with PANofOtherPerson above, which is
                /// dropped when empty.
                /// </summary>
                public long AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }
                public string TANOfDeductor { get; set; }
                /// <summary>
                /// An int that is dropped at 0.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                public string HeadOfIncome { get; set; }
                public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                /// <summary>
                /// Always written, even when 0.
                /// </summary>
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// A null list omits the key.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
            public long TotalTDSonOthThanSals { get; set; }
        }
        /// <summary>
        /// Schedule TDS3: rows similar to TDS2 with buyer or tenant fields, and a stored total.
        /// </summary>
        public class ScheduleTDS3JSon
        {
            public class TDS3onOthThanSalDtlsJSon
            {
                /// <summary>
                /// The class name differs from its property name TaxDeductCreditDtls further down;
                /// the JSON key follows the property name.
                /// </summary>
                public class Taxdeductcreditdtls1
                {
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                    /// <summary>
                    /// A long here with a zero rule, while the TDS2 field of the same name is a
                    /// string with an empty-string rule.
                    /// </summary>
                    public long TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (TaxClaimedSpouseOthPrsnPAN != 0) return true; else return false; }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar() { if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false; else return true; }
                }
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                public long AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }
                /// <summary>
                /// PANOfBuyerTenant is always written; AadhaarOfBuyerTenant below is dropped at 0.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public long AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant() { if (AadhaarOfBuyerTenant != 0) return true; else return false; }
                /// <summary>
                /// A long here, while DeductedYr in TDS2 is an int; both are dropped at 0.
                /// </summary>
                public long DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                public string HeadOfIncome { get; set; }
                public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// No attribute; a null list is written as null.
            /// </summary>
            public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
            public long TotalTDS3OnOthThanSal { get; set; }
        }
        /// <summary>
        /// Schedule TCS: collection rows and an always-written total.
        /// </summary>
        public class ScheduleTCSJSon
        {
            public class TCSDetailsJSon
            {
                /// <summary>
                /// Collector identity. TAN and name are always written, and TDSFinYr is dropped at
                /// 0.
                /// </summary>
                public class EmployerordeductororcollectdetlJSon
                {
                    public string TAN { get; set; }
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                    public long TDSFinYr { get; set; }
                    public bool ShouldSerializeTDSFinYr() { if (TDSFinYr != 0) return true; else return false; }
                }
                /// <summary>
                /// No attribute; a null collector object is written as JSON null.
                /// </summary>
                public EmployerordeductororcollectdetlJSon EmployerOrDeductorOrCollectDetl { get; set; }
                /// <summary>
                /// BroughtFwdTCSAmt and TotalTCS are dropped at 0; the claimed and carried-forward
                /// amounts below are always written.
                /// </summary>
                public long BroughtFwdTCSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTCSAmt() { if (BroughtFwdTCSAmt != 0) return true; else return false; }
                public long TotalTCS { get; set; }
                public bool ShouldSerializeTotalTCS() { if (TotalTCS != 0) return true; else return false; }
                public long AmtTCSClaimedThisYear { get; set; }
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// A null TCSDetails list omits the key.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<TCSDetailsJSon> TCSDetails { get; set; }
            public long TotalSchTCS { get; set; }
        }
        /// <summary>
        /// Verification block: a declaration object, a date string and a place string, with no skip
        /// rules.
        /// </summary>
        public class VerificationJSon
        {
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
            }
            public DeclarationJSon Declaration { get; set; }
            /// <summary>
            /// Date is a plain string with no format enforced.
            /// </summary>
            public string Date { get; set; }
            public string Place { get; set; }
        }
    }
}
