/*
 * Defines a tree of nested classes that Json.NET writes to, and reads back from, one nested JSON
 * document. The root holds ITR, which holds ITR4, whose properties are the document's sections,
 * each a class further down. No code here computes anything: callers fill the objects and a
 * serializer walks them. Output is steered two ways: NullValueHandling.Ignore drops a property
 * whose value is null, and public ShouldSerializeX methods, which Json.NET finds by name, drop
 * empty strings, zero numbers or whole groups of filing-status fields. Two small classes near the
 * end are shared by several sections.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the graph passed to the serializer. No attribute gives any key a name, so each key
    /// is taken from its property name. Renaming a C# property here or below renames its key in the
    /// output unless the serializer settings change names.
    /// </summary>
    public class ITR4_23MainJson
    {
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Holds the one form object under ITR. All section classes are nested inside this class,
        /// so code outside refers to them as ITR4_23MainJson.ITRJson plus the class name.
        /// </summary>
        public class ITRJson
        {
            public ITR4Json ITR4 { get; set; }
            /// <summary>
            /// Lists the sections of the document. A section marked NullValueHandling.Ignore can be
            /// left null to leave it out entirely. The unmarked ones (CreationInfo, Form_ITR4,
            /// PersonalInfo, FilingStatus, TaxComputation, TaxPaid, Refund, Verification and
            /// ScheduleBP) follow the serializer's own null handling when null.
            /// </summary>
            public class ITR4Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR4JSON Form_ITR4 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// Schedule80G and Schedule80D are left out when null, so a caller omits a schedule
                /// by not creating it. An empty Schedule80gJson would still be written, with its
                /// zero totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
                public VerificationJson Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                public SchedulebpJson ScheduleBP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleitJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJson ScheduleTCS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJson TDSonSalaries { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJson TDSonOthThanSals { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }
            }
            /// <summary>
            /// Plain string metadata, each field written as set. IntermediaryCity starts with a
            /// fixed default value, so it is written with that value unless a caller overwrites it.
            /// Reading JSON that lacks the key also keeps the default, because the initializer runs
            /// when the object is created.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            /// <summary>
            /// FormVer and SchemaVer start at a fixed default string, so callers need set only
            /// FormName, AssessmentYear and Description. A caller that assigns null to either
            /// replaces the default.
            /// </summary>
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                public string AssessmentYear { get; set; }
                public string Description { get; set; }
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            /// <summary>
            /// The two Aadhaar fields are paired with ShouldSerialize methods, so a null or empty
            /// value removes the key instead of writing an empty string. The other strings here are
            /// always written.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJSON AssesseeName { get; set; }
                public AddressJSON Address { get; set; }
                public string PAN { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string Status { get; set; }
                /// <summary>
                /// Json.NET calls a public bool method named ShouldSerialize plus the exact
                /// property name before writing that property. If that name drifts from the
                /// property's name, case included, the method is ignored and the key is always
                /// written.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId() { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                public string AadhaarEnrolmentId { get; set; }
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }
                    public string MiddleName { get; set; }
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// Mixes three emission rules. The four street-level strings also need
                /// Shared.IsValidText to accept them. Country code, PIN, ZIP and the secondary
                /// contact values are dropped when empty or zero. The rest, including
                /// CountryCodeMobile and MobileNo at 0, are always written.
                /// </summary>
                public class AddressJSON
                {
                    /// <summary>
                    /// Both checks must pass. A null or empty ResidenceNo short-circuits before
                    /// Shared.IsValidText is called, so that helper never receives null from here.
                    /// When it returns false the key is omitted; the value itself is not changed.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo() { if (string.IsNullOrEmpty(ResidenceNo)) return false; else if (Shared.IsValidText(ResidenceNo)) return true; else return false; }
                    public string ResidenceNo { get; set; }
                    public bool ShouldSerializeResidenceName() { if (string.IsNullOrEmpty(ResidenceName)) return false; else if (Shared.IsValidText(ResidenceName)) return true; else return false; }
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeRoadOrStreet() { if (string.IsNullOrEmpty(RoadOrStreet)) return false; else if (Shared.IsValidText(RoadOrStreet)) return true; else return false; }
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeLocalityOrArea() { if (string.IsNullOrEmpty(LocalityOrArea)) return false; else if (Shared.IsValidText(LocalityOrArea)) return true; else return false; }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public bool ShouldSerializeCountryCode() { if (string.IsNullOrEmpty(CountryCode)) return false; else return true; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Zero stands for no PIN. PinCode 0 omits the key, while any other value,
                    /// negative ones included, is written as a number.
                    /// </summary>
                    public bool ShouldSerializePinCode() { if (PinCode == 0) return false; else return true; }
                    public long PinCode { get; set; }
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// A null Phone drops the whole phone object. When it is present, STDcode is
                    /// always written, even at 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }
                    /// <summary>
                    /// The primary mobile values have no ShouldSerialize method, so they appear
                    /// even when left at 0. The secondary pair below vanishes at 0.
                    /// </summary>
                    public long CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public bool ShouldSerializeCountryCodeMobileNoSec() { if (CountryCodeMobileNoSec == 0) return false; else return true; }
                    public long CountryCodeMobileNoSec { get; set; }
                    public bool ShouldSerializeMobileNoSec() { if (MobileNoSec == 0) return false; else return true; }
                    public long MobileNoSec { get; set; }
                    public string EmailAddress { get; set; }
                    /// <summary>
                    /// EmailAddressSec is filtered twice: the attribute drops null, and the method
                    /// below drops both null and empty. An empty string is therefore the case only
                    /// the method catches.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmailAddressSec { get; set; }
                    public bool ShouldSerializeEmailAddressSec() { if (string.IsNullOrEmpty(EmailAddressSec)) return false; else return true; }

                    public class PhoneJson
                    {
                        public long STDcode { get; set; }
                        /// <summary>
                        /// Only the exact empty string suppresses PhoneNo. A null PhoneNo passes
                        /// this check and is then handled by the serializer's null settings.
                        /// </summary>
                        public bool ShouldSerializePhoneNo() { if (PhoneNo == "") return false; else return true; }
                        public string PhoneNo { get; set; }
                    }
                }
            }
            /// <summary>
            /// Most optional fields follow the empty-or-zero rule, but the fields tied to
            /// SeventhProvisio139 form a group. When that flag is exactly "N", every one of them is
            /// omitted. Otherwise the flags are written and each amount appears only under its own
            /// condition. A null flag, or any value other than "N", counts as not-N here.
            /// </summary>
            public class FilingstatusJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                /// <summary>
                /// ReturnFileSec and OptingNewTaxRegime are longs with no filter, so 0 is written
                /// when they are unset.
                /// </summary>
                public long ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NewTaxRegimeDtlsJson NewTaxRegimeDtls { get; set; }
                public bool ShouldSerializeOptedOutNewTaxRegime() { if (string.IsNullOrEmpty(OptedOutNewTaxRegime)) return false; else return true; }
                public string OptedOutNewTaxRegime { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OptedOutNewTaxRegimeDtlsJson OptedOutNewTaxRegimeDtls { get; set; }
                public long OptingNewTaxRegime { get; set; }
                /// <summary>
                /// The flat Form10IEDate and Form10IEAckNo are independent of the copies inside
                /// NewTaxRegimeDtls. Each is written only when non-empty or non-zero, and nothing
                /// here keeps the two copies in step.
                /// </summary>
                public bool ShouldSerializeForm10IEDate() { if (string.IsNullOrEmpty(Form10IEDate)) return false; else return true; }
                public string Form10IEDate { get; set; }
                public bool ShouldSerializeForm10IEAckNo() { if (Form10IEAckNo == 0) return false; else return true; }
                public long Form10IEAckNo { get; set; }
                /// <summary>
                /// SeventhProvisio139 itself is always written. Its value is compared with "N" by
                /// ordinal, case-sensitive equality, so "n" does not suppress the dependent fields.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg() { if (SeventhProvisio139 == "N") return false; else return true; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// Three cases in order. SeventhProvisio139 "N" omits the amount; otherwise a
                /// positive amount is written; otherwise it is written only if
                /// DepAmtAggAmtExcd1CrPrYrFlg is "Y". For example, flag "Y", amount 0 and deposit
                /// flag "Y" writes 0. The same with deposit flag "N" omits it. An amount of 150000
                /// is written whatever the deposit flag.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i() { if (SeventhProvisio139 == "N") return false; else if (AmtSeventhProvisio139i > 0) return true; else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true; else return false; }
                public long AmtSeventhProvisio139i { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg() { if (SeventhProvisio139 == "N") return false; else return true; }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Unlike the first amount, this one and AmtSeventhProvisio139iii ignore their own
                /// value. With SeventhProvisio139 not "N", each is written exactly when its flag is
                /// "Y", so a non-zero amount whose flag is "N" is left out.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii() { if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true; else return false; }
                public long AmtSeventhProvisio139ii { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg() { if (SeventhProvisio139 == "N") return false; else return true; }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139iii() { if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true; else return false; }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// The method name keeps the property's lowercase spelling. Json.NET matches on
                /// that name, so the property and the method must be renamed together.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i() { if (SeventhProvisio139 == "N") return false; else return true; }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// The details list is dropped only when null, not when empty, and it is not tied
                /// to the SeventhProvisio139 flag.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// The receipt, notice and original-filing fields are each omitted when null or
                /// empty, independently of one another.
                /// </summary>
                public bool ShouldSerializeReceiptNo() { if (string.IsNullOrEmpty(ReceiptNo)) return false; else return true; }
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeNoticeNo() { if (string.IsNullOrEmpty(NoticeNo)) return false; else return true; }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeOrigRetFiledDate() { if (string.IsNullOrEmpty(OrigRetFiledDate)) return false; else return true; }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec() { if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false; else return true; }
                public string NoticeDateUnderSec { get; set; }
                /// <summary>
                /// Dropped only when null. An empty string is still written, unlike the fields
                /// above that use a ShouldSerialize method.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }
                /// <summary>
                /// AssessmentYear is dropped when null or empty. Form10IEDtls has no attribute, so
                /// it follows the serializer's null handling. When it exists, its date and
                /// acknowledgement number are always written, 0 included.
                /// </summary>
                public class NewTaxRegimeDtlsJson
                {
                    public bool ShouldSerializeAssessmentYear() { if (string.IsNullOrEmpty(AssessmentYear)) return false; else return true; }
                    public string AssessmentYear { get; set; }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        public long Form10IEAckNo { get; set; }
                    }
                }
                /// <summary>
                /// Same JSON shape as NewTaxRegimeDtlsJson, but a separate type with its own nested
                /// Form10IEDtlsJson, so values cannot be assigned across the two without copying.
                /// Here AssessmentYear is always written, empty or not.
                /// </summary>
                public class OptedOutNewTaxRegimeDtlsJson
                {
                    public string AssessmentYear { get; set; }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        public long Form10IEAckNo { get; set; }
                    }
                }
                /// <summary>
                /// One nature and amount pair per entry of clauseiv7provisio139iDtls. Both fields
                /// are always written.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
            }
            /// <summary>
            /// Written under FilingStatus.AssesseeRep only when that property is non-null. The
            /// filter method sits above the properties but applies only to RepAadhaar; the other
            /// four strings are always written.
            /// </summary>
            public class AssesseeRepJson
            {
                public bool ShouldSerializeRepAadhaar() { if (string.IsNullOrEmpty(RepAadhaar)) return false; else return true; }
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public string RepAadhaar { get; set; }
            }
            /// <summary>
            /// Nearly all amounts are longs without filters, so every unset figure is written as 0.
            /// Only the list and object properties marked NullValueHandling.Ignore, and TypeOfHP,
            /// can disappear. No field is derived from another: totals such as NetSalary or
            /// TotalIncome are stored exactly as callers set them.
            /// </summary>
            public class IncomedeductionsJson
            {
                public long IncomeFromBusinessProf { get; set; }
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public long IncomeNotifiedOther89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10Json AllwncExemptUs10 { get; set; }
                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                /// <summary>
                /// TypeOfHP is written when it has text, or when GrossRentReceived or
                /// InterestPayable is non-zero even if TypeOfHP is empty. For example, TypeOfHP
                /// null, GrossRentReceived 0 and InterestPayable 200000 keeps the key. With all
                /// three empty or zero, the key is omitted. The other house-property amounts are
                /// always written.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    else return false;
                }
                public string TypeOfHP { get; set; }
                public long GrossRentReceived { get; set; }
                public long TaxPaidlocalAuth { get; set; }
                public long AnnualValue { get; set; }
                public long AnnualValue30Percent { get; set; }
                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }
                public long IncomeOthSrc { get; set; }
                /// <summary>
                /// OthersInc is dropped when null. DeductionUs57iia and the totals after it are
                /// always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public long DeductionUs57iia { get; set; }
                /// <summary>
                /// Increliefus89AOS is an int, unlike its long neighbours, so its value must stay
                /// within int range, up to 2,147,483,647.
                /// </summary>
                public int Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }
                /// <summary>
                /// UsrDeductUndChapVIA and DeductUndChapVIA carry the same deduction amounts, and
                /// the first adds three UsrType strings. Neither has an attribute, so each follows
                /// the serializer's null handling when unset.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public long TotalIncome { get; set; }
                /// <summary>
                /// One country code and amount pair. The same shape appears again as
                /// OthersIncDtlsOthSrctype.NOT89AJson, which is a separate type.
                /// </summary>
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }
                /// <summary>
                /// Wrapped in AllwncExemptUs10, which is dropped when null. Inside, the list has no
                /// null filter, and TotalAllwncExemptUs10 is stored as given rather than summed
                /// from the list.
                /// </summary>
                public class Allwncexemptus10Json
                {
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public long TotalAllwncExemptUs10 { get; set; }

                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is written only when SalNatureDesc is exactly "OTH". For
                        /// any other code, including null or "oth", the free-text nature is left
                        /// out even if it is filled.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc() { if (SalNatureDesc != "OTH") return false; else return true; }
                        public string SalOthNatOfInc { get; set; }
                        public long SalOthAmount { get; set; }
                    }
                }
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }
                    /// <summary>
                    /// Each entry may carry three optional sub-objects, NOT89A, DividendInc and
                    /// NOT89AInc, each dropped when null. OthSrcOthNatOfInc follows the same exact
                    /// "OTH" rule as the salary allowances, and OthSrcOthAmount is always written.
                    /// </summary>
                    public class OthersIncDtlsOthSrctype
                    {
                        public string OthSrcNatureDesc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public bool ShouldSerializeOthSrcOthNatOfInc() { if (OthSrcNatureDesc != "OTH") return false; else return true; }
                        public string OthSrcOthNatOfInc { get; set; }
                        public long OthSrcOthAmount { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }
                        /// <summary>
                        /// DateRange is dropped when null. When it exists, all five period buckets
                        /// are written, 0 included, with keys taken from the property names.
                        /// </summary>
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }
                        public class NOT89AIncJson
                        {

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Same keys as DividendIncJson.DaterangeJSon but typed int instead of
                            /// long, so each bucket here must fit int range. Copying a long bucket
                            /// into this type needs a cast.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public int Upto15Of6 { get; set; }
                                public int Upto15Of9 { get; set; }
                                public int Up16Of9To15Of12 { get; set; }
                                public int Up16Of12To15Of3 { get; set; }
                                public int Up16Of3To31Of3 { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// The three UsrType strings are dropped when null, and every amount is always
                /// written. TotalChapVIADeductions is a stored value, not computed from the
                /// sections above it.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Same amount properties as UsrdeductundchapviaJson, in the same order, without
                /// the three UsrType strings. Because the two are separate types, a change to one
                /// is not reflected in the other.
                /// </summary>
                public class DeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }

                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
            }
            /// <summary>
            /// Holds figures only. Nothing here relates TotalTaxPayable, Rebate87A, the cess and
            /// the liabilities, so the caller must set each one, and all are written, 0 included.
            /// IntrstPay has no attribute and follows the serializer's null handling.
            /// </summary>
            public class TaxcomputationJson
            {
                public long TotalTaxPayable { get; set; }
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long Section89 { get; set; }
                public long NetTaxLiability { get; set; }
                public IntrstpayJson IntrstPay { get; set; }
                public long TotTaxPlusIntrstPay { get; set; }
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                }
            }
            /// <summary>
            /// TotalTaxesPaid and BalTaxPayable are stored as given. The class does not add up
            /// AdvanceTax, TDS, TCS and SelfAssessmentTax.
            /// </summary>
            public class TaxpaidJson
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
                public class TaxespaidJson
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    public long TotalTaxesPaid { get; set; }
                }
            }
            /// <summary>
            /// Bank accounts live in AddtnlBankDetails, a list under BankAccountDtls, and neither
            /// level has a null filter. Each account's UseForRefund is a plain string written as
            /// set.
            /// </summary>
            public class RefundJson
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }
                    public class AddtnlbankdetailJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }
                }

            }
            /// <summary>
            /// Four donation groups, each optional and dropped when null, each holding its own
            /// DoneeWithPan list of the shared DoneewithpanJson type. The four grand totals are
            /// always written and are not summed from the groups here.
            /// </summary>
            public class Schedule80gJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// The group totals for cash, other mode, overall and eligible amounts are stored
                /// beside the donee list rather than derived from it. The three sibling group
                /// classes follow the same pattern.
                /// </summary>
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }

                }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }

                }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// One donee entry, used by all four groups. AddressDetail refers to the shared
                /// AddressdetailJson, so changing that class changes the address shape in every
                /// group.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Used only by DoneewithpanJson in this file. Unlike AddressJSON, its PinCode has no
            /// filter and is written even at 0.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Wraps one object of amounts and two flag strings. Every field is written as set, and
            /// EligibleAmountOfDedn is stored, not derived from the others.
            /// </summary>
            public class Schedule80dJson
            {
                public Sec80dselffamsrctznhealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJson
                {
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }
                }
            }
            /// <summary>
            /// The inner OthersInc is dropped when null. Each detail writes OthNatOfInc whenever it
            /// has text, regardless of NatureDesc, unlike the exact "OTH" rule used in
            /// IncomeDeductions.
            /// </summary>
            public class TaxexmpintincdtlsJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public long OthersTotalTaxExe { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public bool ShouldSerializeOthNatOfInc() { if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// All strings here are always written. Declaration has no attribute and follows the
            /// serializer's null handling.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }
                public string Place { get; set; }
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }
            /// <summary>
            /// The whole section is dropped when TaxReturnPreparer is null. Once it is present,
            /// ReImbFrmGov is written even at 0.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            /// <summary>
            /// The business-nature, goods and GSTIN lists are dropped only when null. The three
            /// PersumptiveInc objects and FinanclPartclrOfBusiness have no attribute.
            /// TotalTurnoverGrsRcptGSTIN is not summed from TurnoverGrsRcptForGSTIN here.
            /// </summary>
            public class SchedulebpJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adJson> NatOfBus44AD { get; set; }
                public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }
                public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
                public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public long TotalTurnoverGrsRcptGSTIN { get; set; }
                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }
                public class Natofbus44adJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAD { get; set; }
                    public string Description { get; set; }
                }
                /// <summary>
                /// TotPersumptiveInc44AD is stored beside its inputs and is not computed from the
                /// two turnover modes or the two percentage figures.
                /// </summary>
                public class Persumptiveinc44adJson
                {
                    public long GrsTrnOverBank { get; set; }
                    public long GrsTrnOverAnyOthMode { get; set; }
                    public long PersumptiveInc44AD6Per { get; set; }
                    public long PersumptiveInc44AD8Per { get; set; }
                    public long TotPersumptiveInc44AD { get; set; }
                }
                public class Natofbus44adaJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeADA { get; set; }
                    public string Description { get; set; }
                }
                public class PersumptiveInc44ADAJson
                {
                    public long GrsReceipt { get; set; }
                    public long TotPersumptiveInc44ADA { get; set; }
                }
                public class Natofbus44aeJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }
                /// <summary>
                /// One row per entry of GoodsDtlsUs44AE. All five fields are always written,
                /// numbers included at 0.
                /// </summary>
                public class Goodsdtlsus44aeJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public long TonnageCapacity { get; set; }
                    public long HoldingPeriod { get; set; }
                    public long PresumptiveIncome { get; set; }
                }
                public class Persumptiveinc44aeJson
                {
                    public long TotPersumInc44AE { get; set; }
                    public long SalInterestByFirm { get; set; }
                    public long TotalPersumptiveInc { get; set; }
                    public long IncChargeableUnderBus { get; set; }
                }
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
                /// <summary>
                /// Liability and asset lines, each with its own stored total. TotCapLiabilities and
                /// TotalAssets are not computed from the lines above them.
                /// </summary>
                public class FinanclpartclrofbusinessJson
                {
                    public long PartnerMemberOwnCapital { get; set; }
                    public long SecuredLoans { get; set; }
                    public long UnSecuredLoans { get; set; }
                    public long Advances { get; set; }
                    public long SundryCreditors { get; set; }
                    public long OthrCurrLiab { get; set; }
                    public long TotCapLiabilities { get; set; }
                    public long FixedAssets { get; set; }
                    public long Inventories { get; set; }
                    public long SundryDebtors { get; set; }
                    public long BalWithBanks { get; set; }
                    public long CashInHand { get; set; }
                    public long LoansAndAdvances { get; set; }
                    public long OtherAssets { get; set; }
                    public long TotalAssets { get; set; }
                }
            }
            /// <summary>
            /// Each payment drops PaymentType when null or empty and always writes the other four
            /// fields. TotalTaxPayments is stored, not summed from the list.
            /// </summary>
            public class ScheduleitJson
            {
                public List<TaxpaymentsJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
                public class TaxpaymentsJSon
                {
                    public bool ShouldSerializePaymentType() { if (string.IsNullOrEmpty(PaymentType)) return false; else return true; }
                    public string PaymentType { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }
            /// <summary>
            /// TCSJson and TDSonSalaryJson both point to the shared
            /// EmployerOrDeductorOrCollectDetlJson, so one deductor type serves both schedules.
            /// Every amount in both is always written.
            /// </summary>
            public class ScheduletcsJson
            {
                public List<TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long Amtfrom26AS { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }
            public class TdsonsalariesJson
            {
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }
                public class TDSonSalaryJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }

                }
            }
            /// <summary>
            /// TDSonOthThanSalDtlsJson and TDS3DetailsJson repeat the same filters: DeductedYr is
            /// dropped when null or empty, and BroughtFwdTDSAmt when 0. The other fields are always
            /// written. The rules are duplicated, so a change to one class does not reach the
            /// other.
            /// </summary>
            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                public class TDSonOthThanSalDtlsJson
                {
                    public string TANOfDeductor { get; set; }
                    public bool ShouldSerializeDeductedYr() { if (string.IsNullOrEmpty(DeductedYr)) return false; else return true; }
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt == 0) return false; else return true; }
                    public long BroughtFwdTDSAmt { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
            }
            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }
                public long TotalTDS3Details { get; set; }
                /// <summary>
                /// Adds tenant identifiers in front of the same fields as TDSonOthThanSalDtlsJson.
                /// AadhaarofTenant is dropped when null or empty, while PANofTenant is always
                /// written.
                /// </summary>
                public class TDS3DetailsJson
                {
                    public string PANofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true; }
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeDeductedYr() { if (string.IsNullOrEmpty(DeductedYr)) return false; else return true; }
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt == 0) return false; else return true; }
                    public long BroughtFwdTDSAmt { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }

            }
            /// <summary>
            /// Shared by TCSJson and TDSonSalaryJson, and both strings are always written. Renaming
            /// either property renames its key in both schedules.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
            
        }
    }
}
