/*
 * Declares the classes whose public properties Json.NET turns into the nested ITR4 JSON document:
 * ITR4_25MainJson holds ITRJson, which holds ITR4Json, and each ITR4Json property becomes one
 * top-level section. Callers fill an object tree and hand the root to a Json.NET serializer;
 * nothing here computes, sums or checks any amount, so totals are written exactly as set. Keys are
 * left out in two ways: a NullValueHandling.Ignore attribute drops a null reference, and a public
 * ShouldSerializeX method makes Json.NET skip property X when it returns false. Several of those
 * methods read sibling fields, so the values on the whole object at serialization time decide the
 * output, not the order they were set in.
 */
using System.Collections.Generic;
namespace BriteRex.API21
{
/// <summary>
/// Root of the tree, with a single key "ITR". ITR has no Ignore attribute, so under default
/// serializer settings a null ITR is written as "ITR": null rather than left out.
/// </summary>
public class ITR4_25MainJson
{
    public ITRJson ITR { get; set; }
    /// <summary>
    /// Holds only the "ITR4" key. Every section class is nested here as well, so ITR4Json and its
    /// siblings can refer to one another by short name; the nesting of types does not change the
    /// JSON, which follows the property graph alone.
    /// </summary>
    public class ITRJson
    {
        public ITR4Json ITR4 { get; set; }
        /// <summary>
        /// Nine sections have no Ignore attribute: CreationInfo, Form_ITR4, PersonalInfo,
        /// FilingStatus, TaxComputation, TaxPaid, Refund, Verification and ScheduleBP. Under
        /// default settings they are written as null when unset. All other sections drop out of the
        /// document entirely when left null.
        /// </summary>
        public class ITR4Json
        {
            public CreationinfoJson CreationInfo { get; set; }
            public Form_ITR4JSON Form_ITR4 { get; set; }
            public PersonalInfoJson PersonalInfo { get; set; }
            public FilingstatusJson FilingStatus { get; set; }
            /// <summary>
            /// With Ignore, leaving IncomeDeductions null removes the key rather than writing null.
            /// Every nested long inside it is still written, because NullValueHandling has no
            /// effect on value types.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public IncomedeductionsJson IncomeDeductions { get; set; }
            public TaxcomputationJson TaxComputation { get; set; }
            public TaxpaidJson TaxPaid { get; set; }
            public RefundJson Refund { get; set; }
            /// <summary>
            /// From here to ScheduleTDS3Dtls, except Verification and ScheduleBP, each schedule is
            /// optional in the same way. A caller leaves a schedule out of the document by leaving
            /// its reference null. An instance with all-zero fields is still written in full.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80gJson Schedule80G { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80GGCJson Schedule80GGC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80DDJson Schedule80DD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80UJson Schedule80U { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80dJSon Schedule80D { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80EJSon Schedule80E { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80EEJson Schedule80EE { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80EEAJSon Schedule80EEA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80EEBJSon Schedule80EEB { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80CJSon Schedule80C { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleUs24BJSon ScheduleUs24B { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleEA10_13AJSon ScheduleEA10_13A { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public LTCG112AJson LTCG112A { get; set; }
            /// <summary>
            /// Verification has no Ignore attribute, so it is emitted as null when it has not been
            /// assigned.
            /// </summary>
            public VerificationJson Verification { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
            /// <summary>
            /// Unlike the schedules around it, ScheduleBP is never dropped by the attribute. When
            /// it is null, default settings write "ScheduleBP": null.
            /// </summary>
            public SchedulebpJson ScheduleBP { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleitJson ScheduleIT { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduletcsJson ScheduleTCS { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public TdsonsalariesJson TDSonSalaries { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public TdsonoththansalsJson TDSonOthThanSals { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }
        }
        /// <summary>
        /// All members are strings with no ShouldSerialize methods, so each is written even when
        /// null or empty.
        /// </summary>
        public class CreationinfoJson
        {
            public string SWVersionNo { get; set; }
            public string SWCreatedBy { get; set; }
            public string JSONCreatedBy { get; set; }
            public string JSONCreationDate { get; set; }
            public string Digest { get; set; }
            /// <summary>
            /// This initializer runs when the object is constructed, so "Delhi" is written unless a
            /// caller overwrites it. Assigning null writes null, since there is no omission rule
            /// here.
            /// </summary>
            public string IntermediaryCity { get; set; } = "Delhi";
        }
        public class Form_ITR4JSON
        {
            public string FormName { get; set; }
            public string AssessmentYear { get; set; }
            public string Description { get; set; }
            /// <summary>
            /// FormVer and SchemaVer both start as "Ver1.0". They are ordinary setters, so a caller
            /// may replace either value before serializing.
            /// </summary>
            public string FormVer { get; set; } = "Ver1.0";
            public string SchemaVer { get; set; } = "Ver1.0";
        }
        public class PersonalInfoJson
        {
            /// <summary>
            /// AssesseeName has no attribute, so a null reference is written as null. Inside it,
            /// only the first two names can be omitted.
            /// </summary>
            public AssesseenameJSON AssesseeName { get; set; }
            public class AssesseenameJSON
            {
                public string FirstName { get; set; }
                /// <summary>
                /// Json.NET finds this method by name: "ShouldSerialize" plus the exact property
                /// name. Renaming FirstName without renaming the method makes the check stop
                /// running, and the property then always appears. In this method, null and "" both
                /// drop the key. SurNameOrOrgName has no such method and is always written.
                /// </summary>
                public bool ShouldSerializeFirstName()
                { if (string.IsNullOrEmpty(FirstName)) return false; else return true; }
                public string MiddleName { get; set; }
                public bool ShouldSerializeMiddleName()
                { if (string.IsNullOrEmpty(MiddleName)) return false; else return true; }
                public string SurNameOrOrgName { get; set; }
            }
            /// <summary>
            /// Address has no Ignore attribute, so a null Address is still emitted as null.
            /// </summary>
            public AddressJSON Address { get; set; }
            public class AddressJSON
            {
                public string ResidenceNo { get; set; }
                /// <summary>
                /// This is a two-step test. An empty ResidenceNo returns false before
                /// Shared.IsValidText is reached. A non-empty value is written only when
                /// Shared.IsValidText returns true, so a rejected value simply disappears from the
                /// output rather than raising an error. ResidenceName, RoadOrStreet and
                /// LocalityOrArea use the same pattern.
                /// </summary>
                public bool ShouldSerializeResidenceNo()
                { if (string.IsNullOrEmpty(ResidenceNo)) return false; else if (Shared.IsValidText(ResidenceNo)) return true; else return false; }
                public string ResidenceName { get; set; }
                public bool ShouldSerializeResidenceName()
                { if (string.IsNullOrEmpty(ResidenceName)) return false; else if (Shared.IsValidText(ResidenceName)) return true; else return false; }
                public string RoadOrStreet { get; set; }
                public bool ShouldSerializeRoadOrStreet()
                { if (string.IsNullOrEmpty(RoadOrStreet)) return false; else if (Shared.IsValidText(RoadOrStreet)) return true; else return false; }
                public string LocalityOrArea { get; set; }
                public bool ShouldSerializeLocalityOrArea()
                { if (string.IsNullOrEmpty(LocalityOrArea)) return false; else if (Shared.IsValidText(LocalityOrArea)) return true; else return false; }
                /// <summary>
                /// CityOrTownOrDistrict and StateCode have neither an attribute nor a method, so
                /// they are always written, null included.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                /// <summary>
                /// CountryCode is tested only for null or empty. It is not passed through
                /// Shared.IsValidText like the text lines above.
                /// </summary>
                public bool ShouldSerializeCountryCode()
                { if (string.IsNullOrEmpty(CountryCode)) return false; else return true; }
                /// <summary>
                /// PinCode is a long, so its unset state is its default of 0, and
                /// ShouldSerializePinCode drops exactly that value. Any non-zero value, including a
                /// negative one, is written.
                /// </summary>
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode()
                { if (PinCode == 0) return false; else return true; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                /// <summary>
                /// When Phone is null the whole phone object is left out. When it is present,
                /// STDcode is always written, even when it is 0.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PhoneJson Phone { get; set; }
                public class PhoneJson
                {
                    public long STDcode { get; set; }
                    public string PhoneNo { get; set; }
                    /// <summary>
                    /// This test compares only with "", not with null. PhoneNo = "" is omitted.
                    /// PhoneNo = null passes the test and is then written as null under default
                    /// null handling.
                    /// </summary>
                    public bool ShouldSerializePhoneNo()
                    { if (PhoneNo == "") return false; else return true; }
                }

                /// <summary>
                /// CountryCodeMobile and MobileNo have no rule, so 0 is written for them. The
                /// secondary mobile pair below drops its 0 values.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                public bool ShouldSerializeCountryCodeMobileNoSec()
                { if (CountryCodeMobileNoSec == 0) return false; else return true; }
                public long MobileNoSec { get; set; }
                public bool ShouldSerializeMobileNoSec()
                { if (MobileNoSec == 0) return false; else return true; }
                /// <summary>
                /// EmailAddress is always written. EmailAddressSec is guarded twice: either the
                /// attribute or the method alone removes a null, but only the method removes an
                /// empty string.
                /// </summary>
                public string EmailAddress { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string EmailAddressSec { get; set; }
                public bool ShouldSerializeEmailAddressSec()
                { if (string.IsNullOrEmpty(EmailAddressSec)) return false; else return true; }
            }
            /// <summary>
            /// PAN, DOB, EmployerCategory and Status are always written. AadhaarCardNo is dropped
            /// when null or empty.
            /// </summary>
            public string PAN { get; set; }
            public string DOB { get; set; }
            public string EmployerCategory { get; set; }
            public string Status { get; set; }
            public string AadhaarCardNo { get; set; }
            public bool ShouldSerializeAadhaarCardNo()
            { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
        }
        /// <summary>
        /// Most members here are optional. One group is also switched off as a block by
        /// SeventhProvisio139, and within that group some amounts depend on their paired flag
        /// string.
        /// </summary>
        public class FilingstatusJson
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public AssesseeRepJson AssesseeRep { get; set; }
            /// <summary>
            /// ReturnFileSec has no rule, so its default of 0 is written when it is unset.
            /// </summary>
            public long ReturnFileSec { get; set; }

            /// <summary>
            /// The AY24_25 strings are dropped when null or empty, and Form10IEAAckNo_AY24_25 is
            /// dropped when 0. Each is tested only against its own value.
            /// </summary>
            public string OptOutNewTaxRegime_Form10IEA_AY24_25 { get; set; }
            public bool ShouldSerializeOptOutNewTaxRegime_Form10IEA_AY24_25()
            { if (string.IsNullOrEmpty(OptOutNewTaxRegime_Form10IEA_AY24_25)) return false; else return true; }
            /// <summary>
            /// Both the attribute and the method drop null. Only the method also drops "".
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public string Form10IEADate_AY24_25 { get; set; }
            public bool ShouldSerializeForm10IEADate_AY24_25()
            { if (string.IsNullOrEmpty(Form10IEADate_AY24_25)) return false; else return true; }
            public long Form10IEAAckNo_AY24_25 { get; set; }
            public bool ShouldSerializeForm10IEAAckNo_AY24_25()
            { if (Form10IEAAckNo_AY24_25 == 0) return false; else return true; }
            /// <summary>
            /// These three strings are independent. Each is written whenever it is non-empty, so
            /// any mix of them, one or several, can appear together.
            /// </summary>
            public string Yes_ContOptOutNewTaxReg { get; set; }
            public bool ShouldSerializeYes_ContOptOutNewTaxReg()
            { if (string.IsNullOrEmpty(Yes_ContOptOutNewTaxReg)) return false; else return true; }
            public string No_OptOutNewTaxReg { get; set; }
            public bool ShouldSerializeNo_OptOutNewTaxReg()
            { if (string.IsNullOrEmpty(No_OptOutNewTaxReg)) return false; else return true; }
            public string NA_OptOutNewTaxReg { get; set; }
            public bool ShouldSerializeNA_OptOutNewTaxReg()
            { if (string.IsNullOrEmpty(NA_OptOutNewTaxReg)) return false; else return true; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public string Form10IEADate { get; set; }
            public bool ShouldSerializeForm10IEADate()
            { if (string.IsNullOrEmpty(Form10IEADate)) return false; else return true; }
            /// <summary>
            /// Form10IEAAckNo follows the same zero-means-absent rule as its AY24_25 counterpart.
            /// </summary>
            public long Form10IEAAckNo { get; set; }
            public bool ShouldSerializeForm10IEAAckNo()
            { if (Form10IEAAckNo == 0) return false; else return true; }
            /// <summary>
            /// SeventhProvisio139 is always written. It also gates seven members:
            /// DepAmtAggAmtExcd1CrPrYrFlg, the three AmtSeventhProvisio139 amounts, the two IncrExp
            /// flags and clauseiv7provisio139i. Only the exact, case-sensitive value "N" hides
            /// them. Null, "" or "n" leave each member to its own rule.
            /// </summary>
            public string SeventhProvisio139 { get; set; }
            public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
            /// <summary>
            /// When SeventhProvisio139 is anything but "N", this flag is written even when it is
            /// null.
            /// </summary>
            public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
            { if (SeventhProvisio139 == "N") return false; else return true; }
            public long AmtSeventhProvisio139i { get; set; }
            /// <summary>
            /// This amount passes the gate, then is written if it is positive or if
            /// DepAmtAggAmtExcd1CrPrYrFlg is "Y". For example, with gate "Y", amount 0 and flag
            /// "Y", it is written as 0. With amount 0 and flag "N", it is omitted. With amount 5,
            /// it is written whatever the flag holds.
            /// </summary>
            public bool ShouldSerializeAmtSeventhProvisio139i()
            { if (SeventhProvisio139 == "N") return false; else if (AmtSeventhProvisio139i > 0) return true; else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true; else return false; }
            public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
            /// <summary>
            /// The flag is written whenever the gate is not "N". It is checked below to decide
            /// whether AmtSeventhProvisio139ii appears.
            /// </summary>
            public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
            { if (SeventhProvisio139 == "N") return false; else return true; }

            public long AmtSeventhProvisio139ii { get; set; }
            /// <summary>
            /// Unlike the 139i amount, a non-zero value alone is not enough here. For example, with
            /// gate "Y", IncrExpAggAmt2LkTrvFrgnCntryFlg "N" and amount 5000, the flag is written
            /// but the amount is dropped. The flag must be exactly "Y".
            /// </summary>
            public bool ShouldSerializeAmtSeventhProvisio139ii()
            { if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true; else return false; }
            public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
            /// <summary>
            /// This mirrors the 139ii pair. The flag is written unless the gate is "N", and it
            /// controls whether AmtSeventhProvisio139iii appears.
            /// </summary>
            public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
            { if (SeventhProvisio139 == "N") return false; else return true; }

            public long AmtSeventhProvisio139iii { get; set; } 
            /// <summary>
            /// The amount is written only when the gate is not "N" and
            /// IncrExpAggAmt1LkElctrctyPrYrFlg is exactly "Y". Its own value plays no part in the
            /// decision.
            /// </summary>
            public bool ShouldSerializeAmtSeventhProvisio139iii()
            { if (SeventhProvisio139 == "N") return false; else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true; else return false; }
            public string clauseiv7provisio139i { get; set; } 
            /// <summary>
            /// The gate applies to this string only. The details list below is not covered by any
            /// ShouldSerialize method, so with SeventhProvisio139 = "N" a non-null list is still
            /// written.
            /// </summary>
            public bool ShouldSerializeclauseiv7provisio139i()
            { if (SeventhProvisio139 == "N") return false; else return true; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
            /// <summary>
            /// Both members of each detail entry are always written, including a null nature and a
            /// 0 amount.
            /// </summary>
            public class clauseiv7provisio139iDtlsJson
            {
                public string clauseiv7provisio139iNature { get; set; }
                public long clauseiv7provisio139iAmount { get; set; }
            }
            /// <summary>
            /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate each
            /// drop out when null or empty. None of them reads the others.
            /// </summary>
            public string ReceiptNo { get; set; }
            public bool ShouldSerializeReceiptNo()
            { if (string.IsNullOrEmpty(ReceiptNo)) return false; else return true; }
            public string NoticeNo { get; set; }
            public bool ShouldSerializeNoticeNo()
            { if (string.IsNullOrEmpty(NoticeNo)) return false; else return true; }
            public string OrigRetFiledDate { get; set; }
            public bool ShouldSerializeOrigRetFiledDate()
            { if (string.IsNullOrEmpty(OrigRetFiledDate)) return false; else return true; }
            public string NoticeDateUnderSec { get; set; }
            public bool ShouldSerializeNoticeDateUnderSec()
            { if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false; else return true; }
            public string ItrFilingDueDate { get; set; }
            public bool ShouldSerializeItrFilingDueDate()
            { if (string.IsNullOrEmpty(ItrFilingDueDate)) return false; else return true; }
            /// <summary>
            /// AsseseeRepFlg has only the attribute, so null is left out but an empty string is
            /// written as "". Nothing here links it to the AssesseeRep object.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public string AsseseeRepFlg { get; set; }

        }
        /// <summary>
        /// RepName, RepCapacity, RepAddress and RepPAN are always written. Only RepAadhaar is
        /// dropped when empty.
        /// </summary>
        public class AssesseeRepJson
        {
            public string RepName { get; set; }
            public string RepCapacity { get; set; }
            public string RepAddress { get; set; }
            public string RepPAN { get; set; }
            public string RepAadhaar { get; set; }
            public bool ShouldSerializeRepAadhaar()
            { if (string.IsNullOrEmpty(RepAadhaar)) return false; else return true; }
        }
        public class IncomedeductionsJson
        {
            /// <summary>
            /// The long figures in this class have no omission rules, so every one of them appears,
            /// with 0 when unset. The exceptions are the nested objects and lists that carry
            /// Ignore.
            /// </summary>
            public long IncomeFromBusinessProf { get; set; }
            public long GrossSalary { get; set; }
            public long Salary { get; set; }
            public long PerquisitesValue { get; set; }
            public long ProfitsInSalary { get; set; }
            public long IncomeNotified89A { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
            public long IncomeNotifiedOther89A { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Allwncexemptus10Json AllwncExemptUs10 { get; set; }
            public class Allwncexemptus10Json
            {
                public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                public class AllwncExemptUs10DtlsJson
                {
                    public string SalNatureDesc { get; set; }
                    public string SalOthNatOfInc { get; set; }
                    /// <summary>
                    /// The decision is based on SalNatureDesc, not on SalOthNatOfInc itself. When
                    /// SalNatureDesc is exactly "OTH", SalOthNatOfInc is written even if it is
                    /// null. For any other description it is dropped even if filled in.
                    /// SalOthAmount is always written.
                    /// </summary>
                    public bool ShouldSerializeSalOthNatOfInc()
                    { if (SalNatureDesc != "OTH") return false; else return true; }
                    public long SalOthAmount { get; set; }
                }
                public long TotalAllwncExemptUs10 { get; set; }
            }
            public long Increliefus89A { get; set; }
            public long NetSalary { get; set; }
            public long DeductionUs16 { get; set; }
            public long DeductionUs16ia { get; set; }
            public long EntertainmntalwncUs16ii { get; set; }
            public long ProfessionalTaxUs16iii { get; set; }

            public long IncomeFromSal { get; set; }
            public string TypeOfHP { get; set; }
            /// <summary>
            /// TypeOfHP is written when it is non-empty. It is also written when either
            /// GrossRentReceived or InterestPayable is non-zero, and in that case it may go out as
            /// null or "". For example, TypeOfHP null, rent 0 and interest 12000 gives "TypeOfHP":
            /// null. All three empty or zero drops the key. The other property figures are not
            /// consulted.
            /// </summary>
            public bool ShouldSerializeTypeOfHP()
            {
                if (!string.IsNullOrEmpty(TypeOfHP)) return true;
                else if (GrossRentReceived!=0 || InterestPayable!=0) return true;
                else return false;
            }
            /// <summary>
            /// These amounts carry no rules and are always written, so TypeOfHP can be left out
            /// while they still appear as 0.
            /// </summary>
            public long GrossRentReceived { get; set; }
            public long TaxPaidlocalAuth { get; set; }
            public long AnnualValue { get; set; }
            public long AnnualValue30Percent { get; set; }
            public long InterestPayable { get; set; }
            public long ArrearsUnrealizedRentRcvd { get; set; }
            public long TotalIncomeOfHP { get; set; }

            public long IncomeOthSrc { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public OthersincJson OthersInc { get; set; }
            public class OthersincJson
            {
                public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }
                public class OthersIncDtlsOthSrctype
                {
                    public string OthSrcNatureDesc { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<NOT89AJson> NOT89A { get; set; }
                    public class NOT89AJson
                    {
                        public string NOT89ACountrycode { get; set; }
                        public long NOT89AAmount { get; set; }
                    }
                    public string OthSrcOthNatOfInc { get; set; }
                    /// <summary>
                    /// This follows the same rule as salary allowances: the description must be
                    /// exactly "OTH" for OthSrcOthNatOfInc to be written, whatever
                    /// OthSrcOthNatOfInc holds.
                    /// </summary>
                    public bool ShouldSerializeOthSrcOthNatOfInc()
                    { if (OthSrcNatureDesc != "OTH") return false; else return true; }
                    public long OthSrcOthAmount { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DividendIncJson DividendInc { get; set; }
                    public class DividendIncJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public NOT89AIncJson NOT89AInc { get; set; }
                    /// <summary>
                    /// This class has its own DaterangeJSon with the same five key names but int
                    /// members. The JSON looks the same, but values here must fit in an int (at
                    /// most 2147483647), while the dividend version holds longs. The two classes
                    /// cannot be swapped in C#.
                    /// </summary>
                    public class NOT89AIncJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DaterangeJSon DateRange { get; set; }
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
            public long DeductionUs57iia { get; set; }
            /// <summary>
            /// Increliefus89AOS is an int while the fields around it are long, so assigning a long
            /// value to it needs an explicit cast.
            /// </summary>
            public int Increliefus89AOS { get; set; }
            public long GrossTotIncome { get; set; }
            public long GrossTotIncomeIncLTCG112A { get; set; }
            /// <summary>
            /// This class has the same twenty long members as DeductundchapviaJson below, plus four
            /// strings with their own omission rules. Both properties lack Ignore, so either one is
            /// written as null when unset. Neither class derives TotalChapVIADeductions from its
            /// members.
            /// </summary>
            public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
            public class UsrdeductundchapviaJson
            {
                public long Section80C { get; set; }
                public long Section80CCC { get; set; }
                public long Section80CCDEmployeeOrSE { get; set; }
                public long Section80CCD1B { get; set; }
                public long Section80CCDEmployer { get; set; }
                public string PRANNum { get; set; }
                /// <summary>
                /// PRANNum, NameOfSpecDisease80DDB and Form10BAAckNum are each dropped when null or
                /// empty. Section80DDBUsrType has only the attribute, so "" is still written for
                /// it.
                /// </summary>
                public bool ShouldSerializePRANNum()
                { if (string.IsNullOrEmpty(PRANNum)) return false; else return true; }
                public long Section80D { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string Section80DDBUsrType { get; set; }
                public string NameOfSpecDisease80DDB { get; set; }
                public bool ShouldSerializeNameOfSpecDisease80DDB()
                { if (string.IsNullOrEmpty(NameOfSpecDisease80DDB)) return false; else return true; }
                public long Section80DD { get; set; }
                public long Section80DDB { get; set; }
                public long Section80E { get; set; }
                public long Section80EE { get; set; }
                public long Section80EEA { get; set; }
                public long Section80EEB { get; set; }
                public long Section80G { get; set; }
                public long Section80GG { get; set; }
                public string Form10BAAckNum { get; set; }
                public bool ShouldSerializeForm10BAAckNum()
                { if (string.IsNullOrEmpty(Form10BAAckNum)) return false; else return true; }
                public long Section80GGC { get; set; }
                public long Section80U { get; set; }
                public long Section80TTA { get; set; }
                public long Section80TTB { get; set; }
                public long AnyOthSec80CCH { get; set; }
                public long TotalChapVIADeductions { get; set; }
            }
            /// <summary>
            /// This is the second deduction block, holding longs only. No rule hides any member, so
            /// every section appears, with 0 when unset.
            /// </summary>
            public DeductundchapviaJson DeductUndChapVIA { get; set; }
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
            public long TotalIncome { get; set; }
        }
        /// <summary>
        /// Every amount is a long with no rule, so all of them are written. IntrstPay has no
        /// attribute and goes out as null when unset. No figure is computed from another here.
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
            public class IntrstpayJson
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
            }
            public long TotTaxPlusIntrstPay { get; set; }
        }
        public class TaxpaidJson
        {
            /// <summary>
            /// TaxesPaid is written as null when unset. TotalTaxesPaid and BalTaxPayable are stored
            /// as given.
            /// </summary>
            public TaxespaidJson TaxesPaid { get; set; }
            public class TaxespaidJson
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                public long TotalTaxesPaid { get; set; }
            }
            public long BalTaxPayable { get; set; }
        }
        public class RefundJson
        {
            public long RefundDue { get; set; }
            /// <summary>
            /// BankAccountDtls and its AddtnlBankDetails list both lack Ignore, so each is written
            /// as null when unset.
            /// </summary>
            public BankaccountdtlsJson BankAccountDtls { get; set; }
            public class BankaccountdtlsJson
            {
                public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                public class BankDetailTypeJson
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string AccountType { get; set; }
                    /// <summary>
                    /// AccountType is dropped when empty. UseForRefund has no rule and is always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeAccountType()
                    { if (string.IsNullOrEmpty(AccountType)) return false; else return true; }
                    public string UseForRefund { get; set; }
                }
            }
        }

        /// <summary>
        /// Four optional donation categories share one entry type, DoneewithpanJson. Each category
        /// is dropped when null. The four schedule-wide totals at the end are longs and are always
        /// written.
        /// </summary>
        public class Schedule80gJson
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Don100percentJson Don100Percent { get; set; }
            public class Don100percentJson
            {
                /// <summary>
                /// Inside each category the DoneeWithPan list has no attribute, so a category that
                /// is set but has a null list writes "DoneeWithPan": null.
                /// </summary>
                public List<DoneewithpanJson> DoneeWithPan { get; set; }
                public long TotDon100PercentCash { get; set; }
                public long TotDon100PercentOtherMode { get; set; }
                public long TotDon100Percent { get; set; }
                public long TotEligibleDon100Percent { get; set; }
            }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
            public class Don50percentnoapprreqdJson
            {
                public List<DoneewithpanJson> DoneeWithPan { get; set; }
                public long TotDon50PercentNoApprReqdCash { get; set; }
                public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                public long TotDon50PercentNoApprReqd { get; set; }
                public long TotEligibleDon50Percent { get; set; }
            }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
            public class Don100percentapprreqdJson
            {
                public List<DoneewithpanJson> DoneeWithPan { get; set; }
                public long TotDon100PercentApprReqdCash { get; set; }
                public long TotDon100PercentApprReqdOtherMode { get; set; }
                public long TotDon100PercentApprReqd { get; set; }
                public long TotEligibleDon100PercentApprReqd { get; set; }
            }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
            public class Don50percentapprreqdJson
            {
                public List<DoneewithpanJson> DoneeWithPan { get; set; }
                public long TotDon50PercentApprReqdCash { get; set; }
                public long TotDon50PercentApprReqdOtherMode { get; set; }
                public long TotDon50PercentApprReqd { get; set; }
                public long TotEligibleDon50PercentApprReqd { get; set; }
            }
            /// <summary>
            /// All four donation categories use this one entry class. Its AddressDetail is the
            /// top-level AddressdetailJson, not PersonalInfoJson.AddressJSON, so the text checks on
            /// personal address lines do not apply here. A null AddressDetail is written as null.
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
            public long TotalDonationsUs80GCash { get; set; }
            public long TotalDonationsUs80GOtherMode { get; set; }
            public long TotalDonationsUs80G { get; set; }
            public long TotalEligibleDonationsUs80G { get; set; }
        }

        public class Schedule80GGCJson
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
            public class Schedule80GGCDetailsJson
            {
                public string DonationDate { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public string TransactionRefNum { get; set; }
                public string IFSCCode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }
            public long TotalDonationAmtCash80GGC { get; set; }
            public long TotalDonationAmtOtherMode80GGC { get; set; }
            public long TotalDonationsUs80GGC { get; set; }
            public long TotalEligibleDonationAmt80GGC { get; set; }

        }
        /// <summary>
        /// NatureOfDisability is dropped only when null. TypeOfDisability is dropped when null or
        /// empty. The dependent and form fields are each dropped when empty. DeductionAmount is
        /// always written.
        /// </summary>
        public class Schedule80DDJson
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public string NatureOfDisability { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public string TypeOfDisability { get; set; }
            public bool ShouldSerializeTypeOfDisability()
            { if (string.IsNullOrEmpty(TypeOfDisability)) return false; else return true; }
            public long DeductionAmount { get; set; }
            public string DependentType { get; set; }
            public bool ShouldSerializeDependentType()
            { if (string.IsNullOrEmpty(DependentType)) return false; else return true; }
            public string DependentPan { get; set; }
            public bool ShouldSerializeDependentPan()
            { if (string.IsNullOrEmpty(DependentPan)) return false; else return true; }
            public string DependentAadhaar { get; set; }
            public bool ShouldSerializeDependentAadhaar()
            { if (string.IsNullOrEmpty(DependentAadhaar)) return false; else return true; }
            public string Form10IAFilingDate { get; set; }
            public bool ShouldSerializeForm10IAFilingDate()
            { if (string.IsNullOrEmpty(Form10IAFilingDate)) return false; else return true; }
            public string Form10IAAckNum { get; set; }
            public bool ShouldSerializeForm10IAAckNum()
            { if (string.IsNullOrEmpty(Form10IAAckNum)) return false; else return true; }
            public string UDIDNum { get; set; }
            public bool ShouldSerializeUDIDNum()
            { if (string.IsNullOrEmpty(UDIDNum)) return false; else return true; }
        }
        /// <summary>
        /// This class has the same pattern as Schedule80DDJson without the dependent fields. Its
        /// TypeOfDisability relies on the method alone, which still drops both null and "".
        /// </summary>
        public class Schedule80UJson
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public string NatureOfDisability { get; set; }
            public string TypeOfDisability { get; set; }
            public bool ShouldSerializeTypeOfDisability()
            { if (string.IsNullOrEmpty(TypeOfDisability)) return false; else return true; }
            public long DeductionAmount { get; set; }
            public string Form10IAFilingDate { get; set; }
            public bool ShouldSerializeForm10IAFilingDate()
            { if (string.IsNullOrEmpty(Form10IAFilingDate)) return false; else return true; }
            public string Form10IAAckNum { get; set; }
            public bool ShouldSerializeForm10IAAckNum()
            { if (string.IsNullOrEmpty(Form10IAAckNum)) return false; else return true; }
            public string UDIDNum { get; set; }
            public bool ShouldSerializeUDIDNum()
            { if (string.IsNullOrEmpty(UDIDNum)) return false; else return true; }
        }
        /// <summary>
        /// The 80E, 80EE, 80EEA, 80EEB and Us24B loan schedules each declare their own detail type
        /// with a matching layout. In each, only DateofLoan is omitted when empty, and the detail
        /// list is dropped when null.
        /// </summary>
        public class Schedule80EJSon
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }
            public class Schedule80EDtlsJson
            {
                public string LoanTknFrom { get; set; }
                public string BankOrInstnName { get; set; }
                public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                public string DateofLoan { get; set; }
                public bool ShouldSerializeDateofLoan()
                { if (string.IsNullOrEmpty(DateofLoan)) return false; else return true; }
                public long TotalLoanAmt { get; set; }
                public long LoanOutstndngAmt { get; set; }
                public long Interest80E { get; set; }
            }
            /// <summary>
            /// TotalInterest80E is always written and is not derived from the detail rows.
            /// </summary>
            public long TotalInterest80E { get; set; }
        }
        public class Schedule80EEJson
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }
            public class Schedule80EEDtlsJson
            {
                public string LoanTknFrom { get; set; }
                public string BankOrInstnName { get; set; }
                public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                public string DateofLoan { get; set; }
                public bool ShouldSerializeDateofLoan()
                { if (string.IsNullOrEmpty(DateofLoan)) return false; else return true; }
                public long TotalLoanAmt { get; set; }
                public long LoanOutstndngAmt { get; set; }
                public long Interest80EE { get; set; }
            }
            public long TotalInterest80EE { get; set; }
        }
        public class Schedule80EEAJSon
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }
            public class Schedule80EEADtlsJson
            {
                public string LoanTknFrom { get; set; }
                public string BankOrInstnName { get; set; }
                public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                public string DateofLoan { get; set; }
                public bool ShouldSerializeDateofLoan()
                { if (string.IsNullOrEmpty(DateofLoan)) return false; else return true; }
                public long TotalLoanAmt { get; set; }
                public long LoanOutstndngAmt { get; set; }
                public long Interest80EEA { get; set; }
            }
            /// <summary>
            /// PropStmpDtyVal appears only on this loan schedule and sits at schedule level rather
            /// than on each loan. It is always written.
            /// </summary>
            public long PropStmpDtyVal { get; set; }
            public long TotalInterest80EEA { get; set; }
        }
        public class Schedule80EEBJSon
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }
            public class Schedule80EEBDtlsJson
            {
                public string LoanTknFrom { get; set; }
                public string BankOrInstnName { get; set; }
                public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                public string DateofLoan { get; set; }
                public bool ShouldSerializeDateofLoan()
                { if (string.IsNullOrEmpty(DateofLoan)) return false; else return true; }
                public long TotalLoanAmt { get; set; }
                public long LoanOutstndngAmt { get; set; }
                /// <summary>
                /// VehicleRegNo has no rule, so a null value is written as null.
                /// </summary>
                public string VehicleRegNo { get; set; }
                public long Interest80EEB { get; set; }
            }
            public long TotalInterest80EEB { get; set; }
        }
        public class Schedule80CJSon
        {
            /// <summary>
            /// The list is dropped when null. Each entry writes both Amount and IdentificationNo,
            /// and TotalAmt is always present.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }
            public class Schedule80CDtlsJson
            {
                public long Amount { get; set; }
                public string IdentificationNo { get; set; }
            }
            public long TotalAmt { get; set; }
        }
        public class ScheduleUs24BJSon
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<ScheduleUs24BDtlsJson> ScheduleUs24BDtls { get; set; }
            public class ScheduleUs24BDtlsJson
            {
                public string LoanTknFrom { get; set; }
                public string BankOrInstnName { get; set; }
                public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                public string DateofLoan { get; set; }
                public bool ShouldSerializeDateofLoan()
                { if (string.IsNullOrEmpty(DateofLoan)) return false; else return true; }
                public long TotalLoanAmt { get; set; }
                public long LoanOutstndngAmt { get; set; }
                public long InterestUs24B { get; set; }
            }
            public long TotalInterestUs24B { get; set; }
        }
        /// <summary>
        /// Placeofwork is dropped only when null. The amount fields are stored as given, and
        /// nothing here computes the percentage figures from the salary or rent values.
        /// </summary>
        public class ScheduleEA10_13AJSon
        {
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public string Placeofwork { get; set; }
            public long ActlHRARecv { get; set; }
            public long ActlRentPaid { get; set; }
            public long DtlsSalUsSec171 { get; set; }
            public long BasicSalary { get; set; }
            public long DearnessAllwnc { get; set; }
            public long ActlRentPaid10Per { get; set; }
            public long Sal40Or50Per { get; set; }
            public long EligbleExmpAllwncUs13A { get; set; }
        }
        /// <summary>
        /// This address type is shared by donee entries. It has no omission rules, so PinCode 0 is
        /// written as 0.
        /// </summary>
        public class AddressdetailJson
        {
            public string AddrDetail { get; set; }
            public string CityOrTownOrDistrict { get; set; }
            public string StateCode { get; set; }
            public long PinCode { get; set; }
        }
        /// <summary>
        /// Sec80DSelfFamSrCtznHealth has no attribute and is written as null when unset. Inside it,
        /// four insurance-detail groups (self or family, self senior, parents, parents senior) are
        /// optional. Each is a separate class of the same shape reusing Sch80DInsDtlsJson.
        /// </summary>
        public class Schedule80dJSon
        {
            public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
            public class Sec80dselffamsrctznhealthJSon
            {
                /// <summary>
                /// SeniorCitizenFlag and ParentsSeniorCitizenFlag are always written. Nothing in
                /// this class uses them to hide the matching amount fields, so both the senior and
                /// non-senior figures appear.
                /// </summary>
                public string SeniorCitizenFlag { get; set; }
                public long SelfAndFamily { get; set; }
                public long HealthInsPremSlfFam { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }
                public class Sec80DSelfFamHIDtlsJson
                {
                    /// <summary>
                    /// Within a detail group the list has no attribute, so it is written as null if
                    /// unset. TotalPayments is stored as given.
                    /// </summary>
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public long PrevHlthChckUpSlfFam { get; set; }
                public long SelfAndFamilySeniorCitizen { get; set; }
                public long HlthInsPremSlfFamSrCtzn { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                public class Sec80DSelfFamSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                public long MedicalExpSlfFamSrCtzn { get; set; }
                public string ParentsSeniorCitizenFlag { get; set; }
                public long Parents { get; set; }
                public long HlthInsPremParents { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                public class Sec80DParentsHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public long PrevHlthChckUpParents { get; set; }
                public long ParentsSeniorCitizen { get; set; }
                public long HlthInsPremParentsSrCtzn { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                public class Sec80DParentsSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public long PrevHlthChckUpParentsSrCtzn { get; set; }
                public long MedicalExpParentsSrCtzn { get; set; }
                public long EligibleAmountOfDedn { get; set; }
            }
            /// <summary>
            /// This is the single entry type for all four insurance groups. All three fields are
            /// always written.
            /// </summary>
            public class Sch80DInsDtlsJson
            {
                public string InsurerName { get; set; }
                public string PolicyNo { get; set; }
                public long HealthInsAmt { get; set; }
            }
        }
        public class TaxexmpintincdtlsJson
        {
            /// <summary>
            /// When OthersInc is set, its OthersIncDtls list is written as null if unset.
            /// OthersTotalTaxExe is not summed from the entries.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public OthersIncJson OthersInc { get; set; }
            public class OthersIncJson
            {
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// Unlike OthSrcOthNatOfInc, this field is tested against its own emptiness and
                    /// not against NatureDesc being "OTH". A filled value is written whatever
                    /// NatureDesc holds.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    { if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true; }
                    public long OthAmount { get; set; }
                }
                public long OthersTotalTaxExe { get; set; }
            }
        }
        /// <summary>
        /// These three longs are written as given. LongCap112A is not derived from the other two.
        /// </summary>
        public class LTCG112AJson
        {
            public long TotSaleCnsdrn { get; set; }
            public long TotCstAcqisn { get; set; }
            public long LongCap112A { get; set; }
        }
        /// <summary>
        /// Declaration has no attribute. It and the Capacity and Place strings are written even
        /// when null.
        /// </summary>
        public class VerificationJson
        {
            public DeclarationJson Declaration { get; set; }
            public class DeclarationJson
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
            }
            public string Capacity { get; set; }
            public string Place { get; set; }
        }
        /// <summary>
        /// The whole object is omitted when TaxReturnPreparer is null. Once it is present, all
        /// three members appear.
        /// </summary>
        public class TaxReturnPreparerJson
        {
            public string IdentificationNoOfTRP { get; set; }
            public string NameOfTRP { get; set; }
            public long ReImbFrmGov { get; set; }
        }
        public class SchedulebpJson
        {
            /// <summary>
            /// The three nature-of-business lists and GoodsDtlsUs44AE are dropped when null. The
            /// three presumptive-income objects have no attribute, so each is written as null when
            /// unset.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Natofbus44adJson> NatOfBus44AD { get; set; }
            public class Natofbus44adJson
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
            }
            public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }
            public class Persumptiveinc44adJson
            {
                public long GrsTotalTrnOver { get; set; }
                public long GrsTrnOverBank { get; set; }
                public long GrsTotalTrnOverInCash { get; set; }
                public long GrsTrnOverAnyOthMode { get; set; }
                /// <summary>
                /// The 6 and 8 percent figures are plain inputs. Nothing here derives them from the
                /// turnover fields, and TotPersumptiveInc44AD is likewise stored as given.
                /// </summary>
                public long PersumptiveInc44AD6Per { get; set; }
                public long PersumptiveInc44AD8Per { get; set; }
                public long TotPersumptiveInc44AD { get; set; }
            }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }
            public class Natofbus44adaJson
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
            }
            public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
            public class PersumptiveInc44ADAJson
            {
                public long GrsReceipt { get; set; }
                public long GrsTrnOverBank44ADA { get; set; }
                public long GrsTotalTrnOverInCash44ADA { get; set; }
                public long GrsTrnOverAnyOthMode44ADA { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
            }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
            public class Natofbus44aeJson
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
            }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
            /// <summary>
            /// Each goods-carriage entry writes all five members. PresumptiveIncome is not
            /// calculated from tonnage or holding period.
            /// </summary>
            public class Goodsdtlsus44aeJson
            {
                public string RegNumberGoodsCarriage { get; set; }
                public string OwnedLeasedHiredFlag { get; set; }
                public long TonnageCapacity { get; set; }
                public long HoldingPeriod { get; set; }
                public long PresumptiveIncome { get; set; }
            }
            public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }
            public class Persumptiveinc44aeJson
            {
                public long TotPersumInc44AE { get; set; }
                public long SalInterestByFirm { get; set; }
                public long TotalPersumptiveInc { get; set; }
                public long IncChargeableUnderBus { get; set; }
            }

            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
            public class TurnoverGrsRcptForGSTINJson
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            public long TotalTurnoverGrsRcptGSTIN { get; set; }
            /// <summary>
            /// FinanclPartclrOfBusiness is written as null when unset. TotCapLiabilities and
            /// TotalAssets are stored as given, not summed from the rows above them.
            /// </summary>
            public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }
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
        public class ScheduleitJson
        {
            /// <summary>
            /// TaxPayment has no attribute and goes out as null when unset. Within each payment,
            /// only PaymentType can be omitted (when empty); SrlNoOfChaln and Amt are written even
            /// at 0.
            /// </summary>
            public List<TaxpaymentsJSon> TaxPayment { get; set; }
            public class TaxpaymentsJSon
            {
                public string PaymentType { get; set; }
                public bool ShouldSerializePaymentType()
                { if (string.IsNullOrEmpty(PaymentType)) return false; else return true; }
                public string BSRCode { get; set; }
                public string DateDep { get; set; }
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }
            public long TotalTaxPayments { get; set; }
        }
        public class ScheduletcsJson
        {
            /// <summary>
            /// The TCS list has no attribute and is written as null when unset. Each entry points
            /// to the shared EmployerOrDeductorOrCollectDetlJson, which is also written as null
            /// when missing.
            /// </summary>
            public List<TCSJson> TCS { get; set; }
            public class TCSJson
            {
                public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                public long Amtfrom26AS { get; set; }
                public long TotalTCS { get; set; }
                public long AmtTCSClaimedThisYear { get; set; }
            }
            public long TotalSchTCS { get; set; }
        }
        /// <summary>
        /// Both TCS entries and salary TDS entries use this type. TAN and the name are always
        /// written.
        /// </summary>
        public class EmployerOrDeductorOrCollectDetlJson
        {
            public string TAN { get; set; }
            public string EmployerOrDeductorOrCollecterName { get; set; }
        }
        public class TdsonsalariesJson
        {
            /// <summary>
            /// The TDSonSalary list is written as null when unset. IncChrgSal and TotalTDSSal are
            /// always written for each entry.
            /// </summary>
            public List<TDSonSalaryJson> TDSonSalary { get; set; }
            public class TDSonSalaryJson
            {
                public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                public long IncChrgSal { get; set; }
                public long TotalTDSSal { get; set; }
            }
            public long TotalTDSonSalaries { get; set; }
        }
        public class TdsonoththansalsJson
        {
            public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
            public class TDSonOthThanSalDtlsJson
            {
                /// <summary>
                /// DeductedYr and TDSSection are dropped when empty, and BroughtFwdTDSAmt is
                /// dropped when 0. TDSDeducted, TDSClaimed, GrossAmount, HeadOfIncome and
                /// TDSCreditCarriedFwd are always written, zeros and nulls included.
                /// </summary>
                public string TANOfDeductor { get; set; }
                public string DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr()
                { if (string.IsNullOrEmpty(DeductedYr)) return false; else return true; }
                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt()
                { if (BroughtFwdTDSAmt == 0) return false; else return true; }
                public long TDSDeducted { get; set; }
                public string TDSSection { get; set; }
                public bool ShouldSerializeTDSSection()
                { if (string.IsNullOrEmpty(TDSSection)) return false; else return true; }
                public long TDSClaimed { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long TDSCreditCarriedFwd { get; set; }
            }
            public long TotalTDSonOthThanSals { get; set; }
        }
        /// <summary>
        /// Entries follow the same rules as TDSonOthThanSalDtlsJson, except that PANofTenant
        /// (always written) and AadhaarofTenant (dropped when empty) take the place of
        /// TANOfDeductor. TotalTDS3Details is stored as given.
        /// </summary>
        public class Scheduletds3dtlsJson
        {
            public List<TDS3DetailsJson> TDS3Details { get; set; }
            public class TDS3DetailsJson
            {
                public string PANofTenant { get; set; }
                public string AadhaarofTenant { get; set; }
                public bool ShouldSerializeAadhaarofTenant()
                { if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true; }
                public string DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr()
                { if (string.IsNullOrEmpty(DeductedYr)) return false; else return true; }
                public long BroughtFwdTDSAmt { get; set; }
                public bool ShouldSerializeBroughtFwdTDSAmt()
                { if (BroughtFwdTDSAmt == 0) return false; else return true; }
                public long TDSDeducted { get; set; }
                public string TDSSection { get; set; }
                public bool ShouldSerializeTDSSection()
                { if (string.IsNullOrEmpty(TDSSection)) return false; else return true; }
                public long TDSClaimed { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long TDSCreditCarriedFwd { get; set; }
            }
            public long TotalTDS3Details { get; set; }
        }
    }
}
}
