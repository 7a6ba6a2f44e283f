/*
 * Defines the object tree that Newtonsoft.Json turns into one nested JSON return document, rooted
 * at ITR and then ITR1, with one child object per form section (personal info, filing status,
 * income and deductions, tax computation, taxes paid, refund, schedules, verification). Each
 * nested class maps to one JSON object and each public property to one key. With default contract
 * resolution, the keys carry the C# property names exactly as written. Whether a key is written is
 * decided in two ways. NullValueHandling.Ignore drops reference-typed members that are null.
 * Public ShouldSerializeX methods, which Json.NET looks up by name and calls before writing
 * property X, drop members based on their own value or on sibling values such as
 * SeventhProvisio139. The types hold no logic beyond those checks, so callers must fill in every
 * total and derived amount before serializing.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// Outer wrapper whose only member, ITR, yields the top-level "ITR" key. A serialized instance
    /// starts as {"ITR":{"ITR1":{...}}} when both levels are set.
    /// </summary>
    public class ITR1_22MainJson
    {
        /// <summary>
        /// If left null, this key falls back to the serializer's own null handling, because it has
        /// no NullValueHandling attribute, and no form body is produced.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Holds the ITR1 root plus every section and helper type, so nested names such as
        /// AddressdetailJson resolve for every schedule that shares them.
        /// </summary>
        public class ITRJson
        {
            /// <summary>
            /// The single form body. The property names on ITR1Json set the order and names of the
            /// section keys in the output.
            /// </summary>
            public ITR1Json ITR1 { get; set; }
            public class ITR1Json
            {
                /// <summary>
                /// Sections without a NullValueHandling attribute, such as this one, are written
                /// even when null, as JSON null under default serializer settings. Only the members
                /// marked Ignore are dropped when unset.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR1Json Form_ITR1 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions { get; set; }
                public ITR1_TaxcomputationJSon ITR1_TaxComputation { get; set; }
                public TaxpaidJSon TaxPaid { get; set; }
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// The optional schedules carry NullValueHandling.Ignore. Leaving one null removes
                /// its key entirely rather than writing an empty object or null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }
                /// <summary>
                /// Schedule80GGA and Schedule80D have no Ignore attribute, so a null value here is
                /// still emitted as a key under default settings. Assign an instance or change the
                /// attribute if the key must vanish.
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

                /// <summary>
                /// Verification is written whether or not it is set, just like the other sections
                /// without an Ignore attribute.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }

            }
            /// <summary>
            /// Metadata describing how the JSON was produced. All fields are strings, so their
            /// formats, including JSONCreationDate and Digest, are whatever the caller supplies.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The property initializer supplies this value for every new instance, and
                /// deserializing input that lacks the key keeps it. Callers overwrite it when
                /// another value is needed.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            /// <summary>
            /// Form identification block. SchemaVer and FormVer start with defaults, while
            /// FormName, Description and AssessmentYear must be set by the caller.
            /// </summary>
            public class Form_ITR1Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                /// <summary>
                /// Both version strings default to the same literal, so they serialize with a value
                /// even when the caller never sets them.
                /// </summary>
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }
            /// <summary>
            /// Taxpayer identity and contact data. Only the two identity-number fields are
            /// optional; the rest are written as-is, nulls included.
            /// </summary>
            public class PersonalinfoJson
            {
                /// <summary>
                /// Nested object. Its FirstName and MiddleName keys are dropped when empty, but
                /// SurNameOrOrgName is always written.
                /// </summary>
                public AssesseenameJson AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJon Address { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Json.NET calls this by naming convention before writing AadhaarCardNo. Both null
                /// and "" return false, so the key is omitted rather than written empty.
                /// </summary>
                public Boolean ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                    else return true;
                }

                /// <summary>
                /// AadhaarEnrolmentId follows the same rule as AadhaarCardNo. The two are checked
                /// independently, so both, either or neither may appear.
                /// </summary>
                public string AadhaarEnrolmentId { get; set; }
                public Boolean ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                    else return true;
                }

                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    /// <summary>
                    /// Drops the key for a null or empty first name. A whitespace-only name such as
                    /// " " is not empty and is still written.
                    /// </summary>
                    public Boolean ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(FirstName)) return false;
                        else return true;
                    }

                    public string MiddleName { get; set; }
                    public Boolean ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(MiddleName)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// Has no ShouldSerialize method, so the key is always present and is null when
                    /// unset.
                    /// </summary>
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// Postal and contact block. Text parts are gated by Shared.IsValidText, while the
                /// numeric fields are value types and are written every time, as 0 when unset.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// The key is written only when Shared.IsValidText accepts the value. Whatever
                    /// that helper rejects is omitted from the output.
                    /// </summary>
                    public Boolean ShouldSerializeResidenceNo()
                    {
                        if (Shared.IsValidText(ResidenceNo)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Carries both an Ignore attribute and a ShouldSerialize method. The
                    /// ShouldSerialize result decides whether the key is written at all, and the
                    /// attribute additionally drops a null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    public Boolean ShouldSerializeResidenceName()
                    {
                        if (Shared.IsValidText(ResidenceName)) return true;
                        else return false;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public Boolean ShouldSerializeRoadOrStreet()
                    {
                        if (Shared.IsValidText(RoadOrStreet)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// LocalityOrArea uses the same Shared.IsValidText gate as ResidenceNo.
                    /// CityOrTownOrDistrict, StateCode and CountryCode below have no gate and
                    /// serialize even when null.
                    /// </summary>
                    public string LocalityOrArea { get; set; }
                    public Boolean ShouldSerializeLocalityOrArea()
                    {
                        if (Shared.IsValidText(LocalityOrArea)) return true;
                        else return false;
                    }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int here, while AddressdetailJson.PinCode is a long, so the
                    /// two address shapes do not share a numeric type.
                    /// </summary>
                    public int PinCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// The mobile country code and number are numeric and always emitted. A value
                    /// of 0 is written as 0, not omitted.
                    /// </summary>
                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }



                }
            }
            /// <summary>
            /// Filing metadata. Most members are conditional: the optional strings are dropped when
            /// empty, and a group of flag and amount pairs is suppressed whenever
            /// SeventhProvisio139 is exactly "N".
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// ReturnFileSec is an int, so it is always serialized, as 0 if never assigned.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                public Boolean ShouldSerializeNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(NewTaxRegime)) return false;
                    else return true;
                }


                /// <summary>
                /// Gate for the rest of the group. Only the exact string "N" suppresses the
                /// dependent keys, so null, "", "n" or "Y" all leave them eligible to be written.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                /// <summary>
                /// Emitted unless SeventhProvisio139 is "N". This value also feeds the
                /// AmtSeventhProvisio139i check below, so setting it changes two keys.
                /// </summary>
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                public Boolean ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }

                /// <summary>
                /// Checked in order, so "N" wins even if the amount is set. Example: gate "Y",
                /// amount 0 and flag "N" omits the key. The same case with amount 5000, or with
                /// flag "Y", writes it. A negative amount with flag "N" is omitted.
                /// </summary>
                public long AmtSeventhProvisio139i { get; set; }
                public Boolean ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (AmtSeventhProvisio139i > 0) return true;
                    else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y") return true;
                    else return false;
                }

                /// <summary>
                /// The flag is emitted unless SeventhProvisio139 is "N". It also decides whether
                /// AmtSeventhProvisio139ii is written.
                /// </summary>
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public Boolean ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }

                /// <summary>
                /// Unlike the first amount, this one depends only on its flag. Example: gate "Y",
                /// flag "N" and amount 80000 omits the key, and flag "Y" with amount 0 writes 0.
                /// </summary>
                public long AmtSeventhProvisio139ii { get; set; }
                public Boolean ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") return true;
                    else return false;
                }
                /// <summary>
                /// This flag pair uses the same pattern as the one above. The flag is shown unless
                /// the gate is "N", and the amount below appears only when the flag is "Y".
                /// </summary>
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public Boolean ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                /// <summary>
                /// Omitted when the gate is "N" or the flag is anything other than "Y", including
                /// null or lowercase "y".
                /// </summary>
                public long AmtSeventhProvisio139iii { get; set; }
                public Boolean ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y") return true;
                    else return false;
                }

                /// <summary>
                /// The flag is gated only by SeventhProvisio139. Its detail list below is not tied
                /// to this flag or to the gate.
                /// </summary>
                public string clauseiv7provisio139i { get; set; }
                public Boolean ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N") return false;
                    else return true;
                }
                /// <summary>
                /// The detail list is dropped only when null. An empty list still serializes as [],
                /// and a populated list is written even if the gate is "N".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec are each
                /// independently omitted when null or empty.
                /// </summary>
                public string ReceiptNo { get; set; }
                public Boolean ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo)) return false;
                    else return true;
                }

                public string NoticeNo { get; set; }
                public Boolean ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo)) return false;
                    else return true;
                }

                /// <summary>
                /// The date is carried as a plain string, and no format is enforced here, so the
                /// caller must supply whatever layout the consumer expects.
                /// </summary>
                public string OrigRetFiledDate { get; set; }
                public Boolean ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate)) return false;
                    else return true;
                }

                public string NoticeDateUnderSec { get; set; }
                public Boolean ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec)) return false;
                    else return true;
                }

            }
            /// <summary>
            /// Income and deduction figures. Plain long amounts are always written, as 0 when
            /// unset, while lists and sub-objects marked Ignore disappear when null. No field is
            /// computed from another here.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                /// <summary>
                /// All amounts in this section are long, so they hold whole units only and carry no
                /// fractional part.
                /// </summary>
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                /// <summary>
                /// Country-wise breakdown with NOT89ACountrycode and NOT89AAmount per entry. It is
                /// omitted when null, but an empty list still writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }
                public long IncomeNotifiedOther89A { get; set; }
                /// <summary>
                /// The whole exempt-allowance block is dropped when null. When present,
                /// TotalAllwncExemptUs10 is always written, while the detail list is dropped if it
                /// is null.
                /// </summary>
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
                        /// Returns true only when SalNatureDesc is exactly "OTH". Both other
                        /// branches return false, so the key is written whenever the nature is
                        /// "OTH", even as null, and never otherwise, whatever SalOthNatOfInc holds.
                        /// </summary>
                        public Boolean ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH")
                                return true;
                            else if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return false;

                        }
                        public long SalOthAmount { get; set; }
                    }
                    public long TotalAllwncExemptUs10 { get; set; }

                }
                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmentAlw16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                /// <summary>
                /// House-property type, which may be written even when it holds nothing.
                /// </summary>
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Example: TypeOfHP null, GrossRentReceived 0 and InterestPayable 12000 returns
                /// true, so "TypeOfHP": null is written. With both amounts 0 and no type, the key
                /// is omitted.
                /// </summary>
                public Boolean ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// GrossRentReceived and InterestPayable also drive the TypeOfHP check, so changing
                /// either one can make the TypeOfHP key appear or disappear.
                /// </summary>
                public long GrossRentReceived { get; set; }
                public long TaxPaidlocalAuth { get; set; }
                public long AnnualValue { get; set; }
                public long StandardDeduction { get; set; }
                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }
                public long IncomeOthSrc { get; set; }
                /// <summary>
                /// Other-sources detail. The object is dropped when null, but its inner list has no
                /// attribute and serializes as null if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }
                    public class OthersIncDtlsOthSrcJson
                    {
                        /// <summary>
                        /// One entry per income nature. The optional nested members (NOT89A,
                        /// DividendInc, NOT89AInc) are omitted when null, so a plain entry carries
                        /// only the description, the optional text and the amount.
                        /// </summary>
                        public string OthSrcNatureDesc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }

                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }

                        /// <summary>
                        /// Free-text nature, omitted when null or empty. Unlike SalOthNatOfInc,
                        /// this check looks only at its own value.
                        /// </summary>
                        public string OthSrcOthNatOfInc { get; set; }
                        public Boolean ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthSrcOthAmount { get; set; }
                        /// <summary>
                        /// Dividend split across five date buckets. DividendIncJson and
                        /// NOT89AIncJson each declare their own DaterangeJSon, so the two bucket
                        /// types are distinct and cannot be assigned to each other.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// The five bucket amounts are plain longs and are always written once
                            /// DateRange is set. No check here ties their sum to OthSrcOthAmount.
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
                        /// <summary>
                        /// Same bucket layout as DividendInc, kept as a separate nested type. It is
                        /// omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }
                        public class NOT89AIncJson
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
                    }
                }

                public long DeductionUs57iia { get; set; }
                public long Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }
                /// <summary>
                /// The first of two parallel deduction blocks with the same Section* amounts. This
                /// one also carries the optional user-type strings for 80DD, 80DDB and 80U. Neither
                /// block is derived from the other here.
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
                    /// <summary>
                    /// The user-type string is omitted when null or empty, while its paired
                    /// Section80DD amount is always written. The 80DDB and 80U pairs below behave
                    /// the same way.
                    /// </summary>
                    public string Section80DDUsrType { get; set; }
                    public Boolean ShouldSerializeSection80DDUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDUsrType))
                            return false;
                        else
                            return true;
                    }
                    public long Section80DD { get; set; }
                    public string Section80DDBUsrType { get; set; }
                    public Boolean ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType))
                            return false;
                        else
                            return true;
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
                    public string Section80UUsrType { get; set; }
                    public Boolean ShouldSerializeSection80UUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80UUsrType))
                            return false;
                        else
                            return true;
                    }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Second deduction block. It has no user-type strings and no ShouldSerialize
                /// methods, so every key is written. It is emitted as null if unset, because there
                /// is no Ignore attribute.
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
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Written as a plain long. Consistency with GrossTotIncome and the deduction
                /// totals is left to the caller.
                /// </summary>
                public long TotalIncome { get; set; }

                /// <summary>
                /// Exempt income list plus total. The wrapper and its list are each dropped when
                /// null, and the total is always written when the wrapper exists.
                /// </summary>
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
                        /// Unlike the salary-allowance variant, this check ignores NatureDesc and
                        /// drops the key purely on an empty OthNatOfInc.
                        /// </summary>
                        public Boolean ShouldSerializeOthNatOfInc()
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
            /// Tax computation figures, all long and always serialized. The code does not compute
            /// or cross-check them, so GrossTaxLiability and the totals must be filled in by the
            /// caller.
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
                /// Interest breakdown. TotalIntrstPay above is a separate field and is not summed
                /// from these members.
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
            /// Taxes paid and the balance. TotalTaxesPaid is a stored value, not the sum of the
            /// four members beside it.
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

                /// <summary>
                /// BalTaxPayable sits beside TaxesPaid, not inside it.
                /// </summary>
                public long BalTaxPayable { get; set; }
            }
            /// <summary>
            /// Refund amount and bank accounts. With no Ignore attributes, unset sub-objects appear
            /// as null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }

                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    /// <summary>
                    /// Holds any number of accounts. UseForRefund is a free string on each entry,
                    /// and nothing here limits how many entries carry it.
                    /// </summary>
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
            /// Four donation categories, each dropped when null. The grand totals below are always
            /// written and are not computed from the categories.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                /// <summary>
                /// Each category pairs a donee list with cash, other-mode, total and eligible
                /// totals. The list has no Ignore attribute, so an unset list writes null inside an
                /// otherwise present category.
                /// </summary>
                public class Don100percentJson
                {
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
                /// Shared entry type for all four categories. AddressDetail reuses
                /// AddressdetailJson, also used by Schedule80GGA.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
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
            /// The donation list is dropped when null. The four 80GGA totals are always written.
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
                    /// The cash date is written whenever DonationAmtCash is non-zero. Example: cash
                    /// 0 omits it; cash 2000 writes it even if the date is null; a negative amount
                    /// also writes it.
                    /// </summary>
                    public Boolean ShouldSerializeDonationAmtCashDate()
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
            /// A single nested block for 80D inputs. SeniorCitizenFlag and ParentsSeniorCitizenFlag
            /// are free strings, and no member here is conditional.
            /// </summary>
            public class Schedule80dJSon
            {
                /// <summary>
                /// Self/family and parents groups, each with regular and senior-citizen amounts.
                /// EligibleAmountOfDedn is stored as given, not computed.
                /// </summary>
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
            /// TDS on salary, one entry per employer plus a total. The total is stored separately
            /// and is not summed from the list.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }
                public class TdsonsalaryJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
                public long TotalTDSonSalaries { get; set; }
            }
            /// <summary>
            /// TDS other than salary. It mirrors the salary layout and adds DeductedYr, a string,
            /// plus the amount claimed from each entry's total.
            /// </summary>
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
            /// <summary>
            /// TDS entries keyed by PANofTenant and NameOfTenant. TotalTDS3Details is declared
            /// before the list, so it comes first in the output.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details { get; set; }
                public List<Tds3detailsJson> TDS3Details { get; set; }
                public class Tds3detailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// Drops AadhaarofTenant when null or empty. PANofTenant and NameOfTenant have
                    /// no such check and are always written.
                    /// </summary>
                    public Boolean ShouldSerializeAadhaarofTenant()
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
            /// <summary>
            /// Collection-side schedule. TotalSchTCS precedes the list in the output, and each
            /// entry reuses EmployerordeductororcollectdetlJson.
            /// </summary>
            public class ScheduletcsJSon
            {
                public long TotalSchTCS { get; set; }
                public List<TCSJson> TCS { get; set; }
                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtTaxCollected { get; set; }
                    public string CollectedYr { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }

            }
            /// <summary>
            /// Payment list plus total. Amounts are per entry, and TotalTaxPayments is stored, not
            /// summed.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }
                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is the only conditional key in an entry. BSRCode, DateDep,
                    /// SrlNoOfChaln and Amt are always written.
                    /// </summary>
                    public Boolean ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }

                }
                public long TotalTaxPayments { get; set; }

            }
            /// <summary>
            /// Declaration names plus Capacity and Place. Every member is always written, including
            /// nulls.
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
            /// <summary>
            /// Optional preparer block, dropped entirely when null at the ITR1 level. ReImbFrmGov
            /// is a long and is written as 0 when unset.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }

                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }


            // for constructing other json elements
            public class AddressdetailJson
            {
                /// <summary>
                /// Address shape used by the 80G and 80GGA donee entries. It is simpler than
                /// AddressJon, and its PinCode is a long.
                /// </summary>
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Identifies the deductor or collector by TAN and name. It is shared by TDS on
            /// salaries, TDS other than salaries and TCS entries.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }


    }
}
