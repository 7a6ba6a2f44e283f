/*
 * Defines the object graph that Newtonsoft.Json writes to, or reads from, a nested document shaped
 * {"ITR":{"ITR1":{...}}}: ITR1MainJson holds ITR, whose ITR1 property holds one ITR1Json, and
 * every section class it points to is nested inside ITRJson. That nesting lets the sections refer
 * to each other, and to the shared AddressdetailJson and EmployerordeductororcollectdetlJson
 * types, by simple name. The classes hold only getters, setters and ShouldSerialize methods, so
 * whoever builds the graph must fill in every total and keep it consistent with the detail
 * figures. Output shape is controlled two ways: [JsonProperty(NullValueHandling =
 * NullValueHandling.Ignore)] drops a property only when it is null, while a public bool
 * ShouldSerializeX() method, found by Json.NET through its naming convention, can drop property X
 * on any condition, including empty strings or the values of sibling fields.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    /// <summary>
    /// Root wrapper whose only key is ITR. JSON key names throughout follow the C# property names
    /// as written unless a contract resolver changes them, so renaming a property renames its key.
    /// </summary>
    public class ITR1MainJson
    {
        /// <summary>
        /// Has no Ignore attribute, so under default serializer settings an unset ITR is written as
        /// {"ITR":null} rather than an empty object.
        /// </summary>
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Holds the form body and also declares every section type, so all of them are scoped
        /// inside this class.
        /// </summary>
        public class ITRJson
        {
            public ITR1Json ITR1 { get; set; }

            /// <summary>
            /// CreationInfo through Refund, Schedule80GGA, Schedule80D and Verification have no
            /// attribute and appear even when unset, as null. The attributed sections vanish
            /// entirely when null, so a caller can leave optional schedules unassigned.
            /// </summary>
            public class ITR1Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR1Json Form_ITR1 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions { get; set; }
                public ITR1_TaxcomputationJSon ITR1_TaxComputation { get; set; }
                public TaxpaidJSon TaxPaid { get; set; }
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// Left null when no donations of this kind are claimed; the attribute then removes
                /// the key altogether instead of writing null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }
                /// <summary>
                /// Unlike Schedule80G, this schedule and Schedule80D below have no Ignore
                /// attribute, so each is written as null when unassigned.
                /// </summary>
                public Schedule80ggaJSon Schedule80GGA { get; set; }
                public Schedule80dJSon Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJSon TDSonSalaries { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJSon TDSonOthThanSals { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJSon ScheduleTDS3Dtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJSon ScheduleTCS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxpaymentsJSon TaxPayments { get; set; }
                public VerificationJSon Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }
            }
        #region "AddressDetail"
            /// <summary>
            /// Shared address shape used by DoneewithpanJson and by the 80GGA donation entries.
            /// PinCode is an int, so it is always written and is 0 when not set.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public int PinCode { get; set; }
            }
            #endregion 

        #region "EmployerOrDeductorOrCollectDetl"
        /// <summary>
        /// Shared deductor or collector identity reused by the salary TDS, other-than-salary TDS
        /// and TCS entries. Both strings are written even when null.
        /// </summary>
        public class EmployerordeductororcollectdetlJson
        {
            public string TAN { get; set; }
            public string EmployerOrDeductorOrCollecterName { get; set; }
        }
            #endregion 

        #region "Creation Information"
            /// <summary>
            /// Header block with no serialization conditions, so all six keys are always present.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; } 
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer runs at construction, so the key is written as "Delhi" unless a
                /// caller assigns another value. Assigning null writes null.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";

            }
            #endregion

        #region "Form ITR1"
            /// <summary>
            /// Form identity strings, all written unconditionally and null when unset.
            /// </summary>
            public class Form_ITR1Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }


            }

            #endregion

        #region "Personal Info"
            /// <summary>
            /// Mixes both omission styles. The nested address strings use NullValueHandling, which
            /// still writes "", while the ShouldSerialize methods here use string.IsNullOrEmpty,
            /// which drops both null and "".
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJson AssesseeName { get; set; }
                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing FirstName. With FirstName = "" it returns
                    /// false and the key is left out, whereas NullValueHandling.Ignore would still
                    /// have written "". Renaming FirstName without renaming this method breaks the
                    /// link, and the name is then always written. These methods affect only
                    /// writing: reading JSON back still sets the property whenever its key exists.
                    /// </summary>
                    public bool ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(this.FirstName)) return false; else return true;
                    }
                    public string MiddleName { get; set; }
                    /// <summary>
                    /// Same rule as FirstName: the key is written only for a non-empty MiddleName.
                    /// </summary>
                    public bool ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(this.MiddleName)) return false; else return true;
                    }
                    /// <summary>
                    /// No condition applies, so this key is always present, as null if unset.
                    /// </summary>
                    public string SurNameOrOrgName { get; set; }
                }

                public string PAN { get; set; }
                public AddressJon Address { get; set; }
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// Ignore applies only to null, so an empty string is still written as "".
                    /// RoadOrStreet and ZipCode follow the same rule.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode and CountryCodeMobile are ints and are always written, 0 when unset.
                    /// </summary>
                    public int PinCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    public int CountryCodeMobile { get; set; }
                    /// <summary>
                    /// Held as long because a ten-digit number such as 9876543210 exceeds
                    /// int.MaxValue (2147483647). It is always written, 0 when unset.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Written only when a non-empty value is set. AadhaarEnrolmentId follows the same
                /// rule, so both, one or neither key can appear, and nothing here prevents both
                /// from being set.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(this.AadhaarCardNo))  return false; else return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true;
                }
            }

            #endregion

        #region "Filing Status"
            public class FilingstatusJson
            {
                /// <summary>
                /// Integer code, always written. Nothing here checks its value.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                /// <summary>
                /// The regime flag is dropped when null or empty, so callers that leave it unset
                /// produce no NewTaxRegime key.
                /// </summary>
                public bool ShouldSerializeNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(this.NewTaxRegime)) return false; else return true;
                }
                /// <summary>
                /// SeventhProvisio139 governs the six members that follow. Only the exact,
                /// case-sensitive value "N" suppresses them, so null, "" or "n" all let them be
                /// written.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// This flag depends on SeventhProvisio139 alone. Whenever that is not "N", the
                /// flag is written even if it is null.
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (this.SeventhProvisio139 == "N") return false; else return true;
                }
                public long AmtSeventhProvisio139i { get; set; }
                /// <summary>
                /// Three-step rule: "N" hides the amount; otherwise a positive amount, or a
                /// DepAmtAggAmtExcd1CrPrYrFlg of "Y", shows it. With SeventhProvisio139 = "Y", an
                /// amount of 0 and flag "Y", the key is written as 0. Changing the flag to "N"
                /// omits the key. An amount of 500 with flag "N" writes 500.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (this.SeventhProvisio139 == "N") return false; else if (this.AmtSeventhProvisio139i > 0) return true;else if (this.DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true;  else return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Written whenever SeventhProvisio139 is not "N", regardless of its own value.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (this.SeventhProvisio139 == "N") return false; else return true; 
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Unlike the first amount, this one depends only on its flag. With
                /// SeventhProvisio139 = "Y", IncrExpAggAmt2LkTrvFrgnCntryFlg = "N" and the amount
                /// set to 300000, the key is still omitted.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (this.SeventhProvisio139 == "N") return false; else if (this.IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true; else return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Same rule as the other two flags: suppressed only when SeventhProvisio139 ==
                /// "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (this.SeventhProvisio139 == "N") return false; else return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Shown only when SeventhProvisio139 is not "N" and
                /// IncrExpAggAmt1LkElctrctyPrYrFlg is exactly "Y". A positive amount alone does not
                /// bring it out.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (this.SeventhProvisio139 == "N") return false; else if (this.IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true; else return false;
                }
                public string ReceiptNo { get; set; }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec are each written
                /// only when non-empty. Each is checked on its own, without regard to ReturnFileSec
                /// or to one another.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(this.ReceiptNo)) return false; else return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(this.NoticeNo)) return false; else return true;
                }
                /// <summary>
                /// Dates are plain strings written exactly as supplied; nothing here parses or
                /// checks them.
                /// </summary>
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(this.OrigRetFiledDate)) return false; else return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(this.NoticeDateUnderSec)) return false; else return true;
                }
            }

        #endregion

        #region "Income Details"
            /// <summary>
            /// Amounts are ints, so values above int.MaxValue cannot be held. Every int key is
            /// always written, 0 when unset. No total here is computed from its parts; for example,
            /// GrossSalary is not derived from Salary, PerquisitesValue and ProfitsInSalary.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public int GrossSalary { get; set; }
                public int Salary { get; set; }
                public int PerquisitesValue { get; set; }
                public int ProfitsInSalary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }
                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Returns true only when SalNatureDesc is exactly "OTH"; for any other
                        /// code it returns false, whatever SalOthNatOfInc holds. With "OTH" and a
                        /// null SalOthNatOfInc, the key is written as null.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (this.SalNatureDesc == "OTH") return true; else if (string.IsNullOrEmpty(this.SalOthNatOfInc)) return false; else return false;
                        }
                        /// <summary>
                        /// Always written, 0 when unset.
                        /// </summary>
                        public int SalOthAmount { get; set; }
                    }
                    public int TotalAllwncExemptUs10 { get; set; }
                }
                public int NetSalary { get; set; }
                public int DeductionUs16 { get; set; }
                public int DeductionUs16ia { get; set; }
                public int EntertainmentAlw16ii { get; set; }
                public int ProfessionalTaxUs16iii { get; set; }
                public int IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written when TypeOfHP is non-empty, or when GrossRentReceived or InterestPayable
                /// is non-zero even if TypeOfHP is unset. TypeOfHP null with InterestPayable 150000
                /// writes "TypeOfHP":null, while all three empty or zero omit the key. The other
                /// house-property amounts are not consulted.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(this.TypeOfHP)) return true; else if (this.GrossRentReceived != 0  || this.InterestPayable != 0) return true; else return false;
                }
                public int GrossRentReceived { get; set; }
                public int TaxPaidlocalAuth { get; set; }
                public int AnnualValue { get; set; }
                public int StandardDeduction { get; set; }
                public int InterestPayable { get; set; }
                public int ArrearsUnrealizedRentRcvd { get; set; }
                public int TotalIncomeOfHP { get; set; }
                public int IncomeOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }
                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }
                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// The free-text nature is written only when non-empty.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(this.OthSrcOthNatOfInc)) return false; else return true;
                        }
                        public int OthSrcOthAmount { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// Five int buckets, always written once a DateRange exists and each 0
                            /// unless assigned. Nothing here checks that they add up to
                            /// OthSrcOthAmount.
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
                public int DeductionUs57iia { get; set; }
                public int GrossTotIncome { get; set; }
                /// <summary>
                /// Has the same sections as DeductUndChapVIA plus three UsrType strings. Neither
                /// block is computed from the other, so the caller fills both and keeps them in
                /// step.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public class UsrdeductundchapviaJson
                {
                    public int Section80C { get; set; }
                    public int Section80CCC { get; set; }
                    public int Section80CCDEmployeeOrSE { get; set; }
                    public int Section80CCD1B { get; set; }
                    public int Section80CCDEmployer { get; set; }
                    public int Section80D { get; set; }
                    /// <summary>
                    /// Each UsrType string (for 80DD, 80DDB and 80U) is written only when
                    /// non-empty, while its paired int amount is always written.
                    /// </summary>
                    public string Section80DDUsrType { get; set; }
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (string.IsNullOrEmpty(this.Section80DDUsrType)) return false; else return true;
                    }
                    public int Section80DD { get; set; }
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(this.Section80DDBUsrType)) return false; else return true;
                    }
                    public int Section80DDB { get; set; }
                    public int Section80E { get; set; }
                    public int Section80EE { get; set; }
                    public int Section80EEA { get; set; }
                    public int Section80EEB { get; set; }
                    public int Section80G { get; set; }
                    public int Section80GG { get; set; }
                    public int Section80GGA { get; set; }
                    public int Section80GGC { get; set; }
                    public string Section80UUsrType { get; set; }
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (string.IsNullOrEmpty(this.Section80UUsrType)) return false; else return true;
                    }
                    public int Section80U { get; set; }
                    public int Section80TTA { get; set; }
                    public int Section80TTB { get; set; }
                    public int TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Neither deduction block has an Ignore attribute, so each is written as null if
                /// left unset.
                /// </summary>
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public class DeductundchapviaJson
                {
                    public int Section80C { get; set; }
                    public int Section80CCC { get; set; }
                    public int Section80CCDEmployeeOrSE { get; set; }
                    public int Section80CCD1B { get; set; }
                    public int Section80CCDEmployer { get; set; }
                    public int Section80D { get; set; }
                    public int Section80DD { get; set; }
                    public int Section80DDB { get; set; }
                    public int Section80E { get; set; }
                    public int Section80EE { get; set; }
                    public int Section80EEA { get; set; }
                    public int Section80EEB { get; set; }
                    public int Section80G { get; set; }
                    public int Section80GG { get; set; }
                    public int Section80GGA { get; set; }
                    public int Section80GGC { get; set; }
                    public int Section80U { get; set; }
                    public int Section80TTA { get; set; }
                    public int Section80TTB { get; set; }
                    public int TotalChapVIADeductions { get; set; }
                }
                public int TotalIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }
                public class Exemptincagriothus10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }
                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Written only for a non-empty OthNatOfInc, whatever NatureDesc holds;
                        /// this differs from the salary-allowance rule, which keys on "OTH".
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(this.OthNatOfInc)) return false; else return true;
                        }
                        public int OthAmount { get; set; }
                    }
                    public int ExemptIncAgriOthUs10Total { get; set; }
                }
            }
            #endregion

        #region "Tax Calculation"
            /// <summary>
            /// Tax figures as plain ints with no conditions, each written and 0 when unset.
            /// IntrstPay is written as null if not assigned, and TotalIntrstPay is not computed
            /// here from the four IntrstPay members.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                public int TotalTaxPayable { get; set; }
                public int Rebate87A { get; set; }
                public int TaxPayableOnRebate { get; set; }
                public int EducationCess { get; set; }
                public int GrossTaxLiability { get; set; }
                public int Section89 { get; set; }
                public int NetTaxLiability { get; set; }
                public int TotalIntrstPay { get; set; }
                public IntrstpayJson IntrstPay { get; set; }
                public class IntrstpayJson
                {
                    public int IntrstPayUs234A { get; set; }
                    public int IntrstPayUs234B { get; set; }
                    public int IntrstPayUs234C { get; set; }
                    public int LateFilingFee234F { get; set; }
                }
                public int TotTaxPlusIntrstPay { get; set; }
            }
            #endregion

        #region "Tax Paid"
            /// <summary>
            /// TotalTaxesPaid and BalTaxPayable are stored values, not sums taken here, so they
            /// must be set along with AdvanceTax, TDS, TCS and SelfAssessmentTax.
            /// </summary>
            public class TaxpaidJSon
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public class TaxespaidJson
                {
                    public int AdvanceTax { get; set; }
                    public int TDS { get; set; }
                    public int TCS { get; set; }
                    public int SelfAssessmentTax { get; set; }
                    public int TotalTaxesPaid { get; set; }

                }
                public int BalTaxPayable { get; set; }
            }
        #endregion

        #region "Refund"
            /// <summary>
            /// RefundDue is always written. BankAccountDtls and its AddtnlBankDetails list have no
            /// Ignore attribute, so unset ones appear as null.
            /// </summary>
            public class RefundJSon
            {
                public int RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }
                    public class AddtnlbankdetailJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        /// <summary>
                        /// Plain string; nothing here limits its value or how many entries carry
                        /// it.
                        /// </summary>
                        public string UseForRefund { get; set; }
                    }
                }
            }
        #endregion

        #region "Schedule80G"
            /// <summary>
            /// Four donation categories, each dropped when null, share DoneewithpanJson for their
            /// entries. The four grand totals below are always written and are not summed from the
            /// categories here.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    /// <summary>
                    /// The lists in all four categories have no Ignore attribute, so a category
                    /// object without a list writes DoneeWithPan as null.
                    /// </summary>
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentCash { get; set; }
                    public int TotDon100PercentOtherMode { get; set; }
                    public int TotDon100Percent { get; set; }
                    public int TotEligibleDon100Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentNoApprReqdCash { get; set; }
                    public int TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public int TotDon50PercentNoApprReqd { get; set; }
                    public int TotEligibleDon50Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon100PercentApprReqdCash { get; set; }
                    public int TotDon100PercentApprReqdOtherMode { get; set; }
                    public int TotDon100PercentApprReqd { get; set; }
                    public int TotEligibleDon100PercentApprReqd { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public int TotDon50PercentApprReqdCash { get; set; }
                    public int TotDon50PercentApprReqdOtherMode { get; set; }
                    public int TotDon50PercentApprReqd { get; set; }
                    public int TotEligibleDon50PercentApprReqd { get; set; }
                }
                public int TotalDonationsUs80GCash { get; set; }
                public int TotalDonationsUs80GOtherMode { get; set; }
                public int TotalDonationsUs80G { get; set; }
                public int TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// Entry shape reused by all four categories. DonationAmt and EligibleDonationAmt
                /// are stored, not derived from the cash and other-mode amounts.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// Reuses the shared AddressdetailJson declared in ITRJson.
                    /// </summary>
                    public AddressdetailJson AddressDetail { get; set; }
                    public int DonationAmtCash { get; set; }
                    public int DonationAmtOtherMode { get; set; }
                    public int DonationAmt { get; set; }
                    public int EligibleDonationAmt { get; set; }
                }
            }

        #endregion

        #region "Schengin80GGA"
            public class Schedule80ggaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public int DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// The date is written only when DonationAmtCash is non-zero. Cash 0 with a
                    /// date set omits the date, while cash 2000 with no date writes it as null; a
                    /// negative amount also counts as non-zero.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (this.DonationAmtCash == 0) return false; else return true;
                    }
                    public int DonationAmtOtherMode { get; set; }
                    public int DonationAmt { get; set; }
                    public int EligibleDonationAmt { get; set; }
                }
                public int TotalDonationAmtCash80GGA { get; set; }
                public int TotalDonationAmtOtherMode80GGA { get; set; }
                public int TotalDonationsUs80GGA { get; set; }
                public int TotalEligibleDonationAmt80GGA { get; set; }
            }

        #endregion

        #region "Schedule80D"
            /// <summary>
            /// A single nested block, written as null if unset.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
                /// <summary>
                /// Flags are strings and amounts are ints, none with conditions.
                /// EligibleAmountOfDedn is not computed here from the other members.
                /// </summary>
                public class Sec80dselffamsrctznhealthJSon
                {
                    public string SeniorCitizenFlag { get; set; }
                    public int SelfAndFamily { get; set; }
                    public int HealthInsPremSlfFam { get; set; }
                    public int PrevHlthChckUpSlfFam { get; set; }
                    public int SelfAndFamilySeniorCitizen { get; set; }
                    public int HlthInsPremSlfFamSrCtzn { get; set; }
                    public int PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public int MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public int Parents { get; set; }
                    public int HlthInsPremParents { get; set; }
                    public int PrevHlthChckUpParents { get; set; }
                    public int ParentsSeniorCitizen { get; set; }
                    public int HlthInsPremParentsSrCtzn { get; set; }
                    public int PrevHlthChckUpParentsSrCtzn { get; set; }
                    public int MedicalExpParentsSrCtzn { get; set; }
                    public int EligibleAmountOfDedn { get; set; }
                }
            }

        #endregion

        #region "TDSonSalaries"
            /// <summary>
            /// A list of per-employer entries plus a stored total; TotalTDSonSalaries is not summed
            /// from the list here.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }
                public class TdsonsalaryJson
                {
                    /// <summary>
                    /// Shared identity type, written as null if unassigned.
                    /// </summary>
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int IncChrgSal { get; set; }
                    public int TotalTDSSal { get; set; }
                }
                public int TotalTDSonSalaries { get; set; }
            }

        #endregion

        #region "TDSonOthSal"
            /// <summary>
            /// Same pattern as salary TDS, with a claimed amount on each entry.
            /// TotalTDSonOthThanSals is stored, not computed.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }
                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int AmtForTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public int TotTDSOnAmtPaid { get; set; }
                    public int ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }
                public int TotalTDSonOthThanSals { get; set; }
            }

        #endregion

        #region "ScheduleTDS3"
            /// <summary>
            /// TotalTDS3Details is stored separately from the list and is not derived from it.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public int TotalTDS3Details { get; set; }
                public List<Tds3detailsJson> TDS3Details { get; set; }
                public class Tds3detailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// The tenant's Aadhaar is written only when non-empty, while PANofTenant has
                    /// no condition and is always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarofTenant)) return false; else return true;
                    }
                    public string NameOfTenant { get; set; }
                    public int GrsRcptToTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }

                    public int TDSDeducted { get; set; }
                    public int TDSClaimed { get; set; }
                }
            }

        #endregion

        #region "ScheduleTCS"
            /// <summary>
            /// Same layout as ScheduleTDS3Dtls: a stored TotalSchTCS beside a list of collector
            /// entries.
            /// </summary>
            public class ScheduletcsJSon
            {
                public int TotalSchTCS { get; set; }
                public List<TCSJson> TCS { get; set; }
                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int AmtTaxCollected { get; set; }
                    public string CollectedYr { get; set; }

                    public int TotalTCS { get; set; }
                    public int AmtTCSClaimedThisYear { get; set; }
                }
            }
        #endregion

        #region "TaxPayment"
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }
                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// The payment type key is dropped when null or empty; the other four members
                    /// always appear.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(this.PaymentType)) return false; else return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// Serial number held as an int, always written and 0 when unset.
                    /// </summary>
                    public int SrlNoOfChaln { get; set; }
                    public int Amt { get; set; }
                }
                public int TotalTaxPayments { get; set; }
            }

        #endregion

        #region "Verification"
            /// <summary>
            /// No member has a condition, so unset strings and an unset Declaration are written as
            /// null.
            /// </summary>
            public class VerificationJSon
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
            #endregion

        #region "TaxReturnPreparer"
            /// <summary>
            /// Written only when the parent property is non-null. Once present, all three members
            /// appear, with ReImbFrmGov as 0 when unset.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public int ReImbFrmGov { get; set; }
            }

        #endregion

        }
    }


}
