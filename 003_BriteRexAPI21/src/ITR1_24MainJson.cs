/*
 * Maps a single income-tax return document to an object graph that Json.NET writes or reads. The
 * root key is ITR, with ITR1 below it and one property per section of the return. The types only
 * hold data. Two Json.NET conventions decide what appears in the output: NullValueHandling.Ignore
 * drops a property when it is null, and a public ShouldSerializeX method, found by name and called
 * during writing, drops property X when its value or a sibling flag says so. Several of those
 * methods read other properties on the same object, so all related fields must be set before the
 * root is serialized. AddressdetailJson and EmployerordeductororcollectdetlJson are shared by more
 * than one schedule.
 */
namespace BriteRex.API21
{
    using Newtonsoft.Json;
    using System.Collections.Generic;

    /// <summary>
    /// Root wrapper. Serializing it gives a JSON object whose only key is ITR, with ITR1 nested
    /// beneath it.
    /// </summary>
    public class ITR1_24MainJson
    {
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Holds every section type as a nested class, along with the two shared helper types at
        /// the end, so each schedule can refer to the others by simple name.
        /// </summary>
        public class ITRJson
        {
            public ITR1Json ITR1 { get; set; }

            /// <summary>
            /// One property per section of the return. Sections without NullValueHandling.Ignore
            /// (CreationInfo, Form_ITR1, PersonalInfo, FilingStatus, the income, tax and refund
            /// blocks, Schedule80GGA, Schedule80D and Verification) are written as null when unset
            /// under default serializer settings. The attributed sections vanish from the output
            /// entirely when null.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }
                public Schedule80ggaJSon Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJSon Schedule80GGC { get; set; }
                public Schedule80dJSon Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DDJSon Schedule80DD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80UJSon Schedule80U { get; set; }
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

            /// <summary>
            /// IntermediaryCity starts as "Delhi" when the object is constructed. It is written
            /// with that value unless a caller replaces it, and it keeps that value after reading
            /// JSON that lacks the key.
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
            /// SchemaVer and FormVer default to "Ver1.0" through property initializers. FormName,
            /// Description and AssessmentYear have no default and are written as null if left
            /// unset.
            /// </summary>
            public class Form_ITR1Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }

            /// <summary>
            /// The two Aadhaar properties are each checked on their own, so the output can carry
            /// one, both or neither. An empty string is treated the same as null.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJson AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJon Address { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }

                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Json.NET calls this during writing because its name is ShouldSerialize plus the
                /// property name. Returning false omits the whole key, not just its value. These
                /// methods have no effect when reading JSON.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                    else return true;
                }

                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                    else return true;
                }

                /// <summary>
                /// FirstName and MiddleName are dropped when null or empty. SurNameOrOrgName has no
                /// such check and is always written, as null if unset.
                /// </summary>
                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    public bool ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(FirstName)) return false;
                        else return true;
                    }

                    public string MiddleName { get; set; }
                    public bool ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(MiddleName)) return false;
                        else return true;
                    }

                    public string SurNameOrOrgName { get; set; }
                }

                /// <summary>
                /// The four text parts with ShouldSerialize methods defer entirely to
                /// Shared.IsValidText for whether they appear. CityOrTownOrDistrict, StateCode,
                /// CountryCode and EmailAddress have no check. PinCode, CountryCodeMobile and
                /// MobileNo are value types, so they are always written, as 0 when unset.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// ResidenceName and RoadOrStreet also carry NullValueHandling.Ignore, so a
                    /// null there is dropped by the attribute as well. For ResidenceNo and
                    /// LocalityOrArea, only the IsValidText result decides.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (Shared.IsValidText(ResidenceNo)) return true;
                        else return false;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                    {
                        if (Shared.IsValidText(ResidenceName)) return true;
                        else return false;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (Shared.IsValidText(RoadOrStreet)) return true;
                        else return false;
                    }

                    public string LocalityOrArea { get; set; }
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (Shared.IsValidText(LocalityOrArea)) return true;
                        else return false;
                    }

                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Declared as int here, while AddressdetailJson.PinCode is long. Copying a
                    /// value from that type into this one needs an explicit cast.
                    /// </summary>
                    public int PinCode { get; set; }

                    /// <summary>
                    /// Dropped only when null, with no ShouldSerialize check, so an empty string is
                    /// still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }

                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                }
            }

            /// <summary>
            /// The ShouldSerialize methods here form a small dependency tree rooted at
            /// SeventhProvisio139. When that flag equals "N" exactly, the flag itself, both IncrExp
            /// flags, both Amt fields and clauseiv7provisio139i are all omitted. Any other value,
            /// including null or a lowercase "n", keeps them, because string == is an ordinal,
            /// case-sensitive comparison.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// An int, so it is always written, as 0 if never set.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string OptOutNewTaxRegime { get; set; }
                public bool ShouldSerializeOptOutNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(OptOutNewTaxRegime)) return false;
                    else return true;
                }
                public string SeventhProvisio139 { get; set; }
                public bool ShouldSerializeSeventhProvisio139()
                {
                    // With "N" the output has no SeventhProvisio139 key at all, rather than the
                    // value "N". A null flag passes this check and is written as null.
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Two-level gate: the amount is written only when SeventhProvisio139 is not "N"
                /// and the travel flag is exactly "Y". Example: SeventhProvisio139 "Y" with
                /// IncrExpAggAmt2LkTrvFrgnCntryFlg "N" keeps that flag in the output but drops this
                /// amount. With the flag "Y", the amount is written even when it is 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true;
                    else return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Same two-level gate as AmtSeventhProvisio139ii, keyed on
                /// IncrExpAggAmt1LkElctrctyPrYrFlg instead of the travel flag. Example: electricity
                /// flag "Y" and amount 0 writes 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true;
                    else return false;
                }
                public string clauseiv7provisio139i { get; set; }
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                /// <summary>
                /// Not gated by SeventhProvisio139, unlike the properties above. It disappears only
                /// when the list itself is null, so an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate
                /// are each written only when non-empty, and each check looks at its own value
                /// alone.
                /// </summary>
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo)) return false;
                    else return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo)) return false;
                    else return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate)) return false;
                    else return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false;
                    else return true;
                }
                public string ItrFilingDueDate { get; set; }
                public bool ShouldSerializeItrFilingDueDate()
                {
                    if (string.IsNullOrEmpty(ItrFilingDueDate)) return false;
                    else return true;
                }

                /// <summary>
                /// One entry of the clause list. The amount is a long and is written even when 0.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
            }

            /// <summary>
            /// Almost every member is a long that is always written, as 0 when unset. Nothing here
            /// derives one figure from another, so relations such as a total matching its parts
            /// must be kept by the code that fills the object.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                /// <summary>
                /// Dropped when null. An empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                /// <summary>
                /// Has the same members as NOT89AJson under OthersInc but is a separate type, so an
                /// instance of one cannot be placed in the other's list without copying.
                /// </summary>
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }

                public long IncomeNotifiedOther89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }

                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }

                    /// <summary>
                    /// One allowance line. SalOthAmount is a long and is always written.
                    /// </summary>
                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// The result depends only on SalNatureDesc. The text is written when the
                        /// nature code is exactly "OTH" and omitted otherwise, whatever
                        /// SalOthNatOfInc holds. With "OTH" and a null description, the key is
                        /// still written, as null.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH") return true;
                            else if (string.IsNullOrEmpty(SalOthNatOfInc)) return false;
                            else return false;
                        }
                        public long SalOthAmount { get; set; }
                    }

                    /// <summary>
                    /// Stored alongside the list rather than summed from its entries.
                    /// </summary>
                    public long TotalAllwncExemptUs10 { get; set; }
                }

                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmentAlw16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written when TypeOfHP is non-empty, or otherwise when GrossRentReceived or
                /// InterestPayable is non-zero. Example: TypeOfHP null with InterestPayable 150000
                /// writes the key with null, while TypeOfHP null with both amounts 0 omits it.
                /// Other house-property amounts such as AnnualValue play no part in the check.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP)) return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0) return true;
                    else return false;
                }
                public long GrossRentReceived { get; set; }
                public long TaxPaidlocalAuth { get; set; }
                public long AnnualValue { get; set; }
                public long StandardDeduction { get; set; }
                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }
                public long IncomeOthSrc { get; set; }

                /// <summary>
                /// Dropped when null. The list inside has no attribute, so an OthersInc that is
                /// present but has a null list writes OthersIncDtlsOthSrc as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }

                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }

                    /// <summary>
                    /// One other-source income line. The DividendInc and NOT89AInc blocks and the
                    /// NOT89A list each vanish when null, OthSrcOthNatOfInc vanishes when empty,
                    /// and OthSrcNatureDesc and OthSrcOthAmount are always written.
                    /// </summary>
                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public string OthSrcOthNatOfInc { get; set; }
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc)) return false;
                            else return true;
                        }
                        public long OthSrcOthAmount { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }

                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            /// <summary>
                            /// Five long buckets. Once DateRange itself is present, all five are
                            /// written, with 0 for any that were not set.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }

                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            /// <summary>
                            /// A distinct type from DividendIncJson.DaterangeJSon despite identical
                            /// members, so code filling both blocks must create each type
                            /// separately.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }

                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }
                    }
                }

                public long DeductionUs57iia { get; set; }
                public long Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }
                /// <summary>
                /// Always written, as null if unset. Its only member beyond those of
                /// DeductundchapviaJson is Section80DDBUsrType; otherwise the two classes list the
                /// same deduction fields.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }

                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public string Section80DDBUsrType { get; set; }
                    /// <summary>
                    /// The only text member of this block and the only one that can be left out,
                    /// which happens when it is null or empty. Every long field here is written, as
                    /// 0 if unset.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType)) return false;
                        else return true;
                    }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }

                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Not computed from the fields above. The code filling this object must keep
                    /// it consistent with the individual sections.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// A separate type from UsrdeductundchapviaJson with no conversion defined here, so
                /// values move between the two only by copying field by field.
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
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }

                public long TotalIncome { get; set; }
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
                        /// Written only when non-empty, independent of NatureDesc. This differs
                        /// from SalOthNatOfInc above, which is keyed to the nature code.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc)) return false;
                            else return true;
                        }
                        public long OthAmount { get; set; }
                    }

                    public long ExemptIncAgriOthUs10Total { get; set; }
                }
            }

            /// <summary>
            /// All figures are longs and are always written. The class does no arithmetic, so each
            /// derived amount must be computed before it is assigned.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                public long TotalTaxPayable { get; set; }
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long Section89 { get; set; }
                public long NetTaxLiability { get; set; }
                public long TotalIntrstPay { get; set; }
                /// <summary>
                /// Has no null handling, so a computation block without this set writes IntrstPay
                /// as null.
                /// </summary>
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

            /// <summary>
            /// TotalTaxesPaid and BalTaxPayable are stored values, not summed from the fields
            /// beside them.
            /// </summary>
            public class TaxpaidJSon
            {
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

            /// <summary>
            /// BankAccountDtls and its AddtnlBankDetails list have no null handling, so each is
            /// written as null when unset.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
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
                        /// AccountType is the only bank field that can be dropped, which happens
                        /// when it is null or empty. IFSCCode, BankName and BankAccountNo are
                        /// written even when null.
                        /// </summary>
                        public bool ShouldSerializeAccountType()
                        {
                            if (string.IsNullOrEmpty(AccountType)) return false;
                            else return true;
                        }
                    }
                }
            }

            /// <summary>
            /// The four donation categories are each dropped when null, so a schedule carries only
            /// the categories that are set. The four overall totals below are longs and are always
            /// written. Every category uses DoneewithpanJson for its entries.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    /// <summary>
                    /// No null handling on the list, so a category that is present but has no list
                    /// writes DoneeWithPan as null.
                    /// </summary>
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
                /// Shared donee entry. The cash, other-mode, total and eligible amounts are
                /// independent fields, and nothing here ties DonationAmt to the first two.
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

            /// <summary>
            /// Its detail list is dropped when null. The schedule property itself on ITR1Json has
            /// no attribute, so an unset Schedule80GGA is written as null.
            /// </summary>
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
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Ties the cash date to the cash amount: the date is written only when
                    /// DonationAmtCash is non-zero, so a negative amount also counts. Example: cash
                    /// 0 with a date set omits the date, while cash 5000 with no date writes it as
                    /// null.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (DonationAmtCash == 0) return false;
                        else return true;
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }

                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }

            /// <summary>
            /// The detail list is dropped when null, but inside each entry the string fields
            /// DonationDate, TransactionRefNum and IFSCCode are written even when null.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
            /// Neither this schedule nor its nested block has null handling, so an unset block is
            /// written as null. Every long inside a present block is written, 0 included.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }

                public class Sec80dselffamsrctznhealthJSon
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
            /// NatureOfDisability is dropped only when null. Each of the other string members here
            /// is dropped when null or empty, and DeductionAmount is always written.
            /// </summary>
            public class Schedule80DDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType)) return false;
                    else return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan)) return false;
                    else return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar)) return false;
                    else return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// Same rules as Schedule80DDJSon for the fields the two share, with no dependent
            /// fields.
            /// </summary>
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// A list of per-employer entries plus a stored total. Nothing here sums the entries
            /// into TotalTDSonSalaries.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }

                public class TdsonsalaryJson
                {
                    /// <summary>
                    /// The same detail type is used by TDS-other-than-salary and TCS entries, so
                    /// changing EmployerordeductororcollectdetlJson changes all three outputs.
                    /// </summary>
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }

                public long TotalTDSonSalaries { get; set; }
            }

            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }

                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtForTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TotTDSOnAmtPaid { get; set; }
                    public long ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }

                public long TotalTDSonOthThanSals { get; set; }
            }

            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details { get; set; }
                public List<Tds3detailsJson> TDS3Details { get; set; }

                /// <summary>
                /// AadhaarofTenant is dropped when null or empty. PANofTenant and NameOfTenant have
                /// no check and are written even when null.
                /// </summary>
                public class Tds3detailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant)) return false;
                        else return true;
                    }
                    public string NameOfTenant { get; set; }
                    public long GrsRcptToTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                }
            }

            public class ScheduletcsJSon
            {
                public long TotalSchTCS { get; set; }
                public List<TCSJson> TCS { get; set; }

                /// <summary>
                /// Each TCS entry reuses the shared collector detail type. TotalTCS and
                /// AmtTCSClaimedThisYear are separate stored values.
                /// </summary>
                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtTaxCollected { get; set; }
                    public string CollectedYr { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }

            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }

                /// <summary>
                /// PaymentType is the only field here that can be omitted, which happens when it is
                /// null or empty. BSRCode, DateDep and the two long fields are always written.
                /// </summary>
                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType)) return false;
                        else return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }

                public long TotalTaxPayments { get; set; }
            }

            /// <summary>
            /// Declaration, Capacity and Place have no null handling, so any left unset are written
            /// as null.
            /// </summary>
            public class VerificationJSon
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
            /// Dropped from ITR1Json when null. When present, ReImbFrmGov is a long and is written
            /// as 0 if not set.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Address form used by donee entries under Schedule80G and Schedule80GGA. It is
            /// flatter than AddressJon: one free-text line, city, state code and a long PinCode,
            /// with no ShouldSerialize checks.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Identity of an employer, deductor or collector, shared by the TDS-on-salary,
            /// TDS-other-than-salary and TCS entries. Both strings are written even when null.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
