/*
 * Defines the object tree that Newtonsoft.Json writes out as, or reads back from, a return
 * document. ITR1_25MainJson wraps ITR, ITR wraps ITR1, and each property of ITR1 holds one section
 * or schedule as a nested class. Nothing here computes a figure, so totals, taxes and deductions
 * carry whatever the caller stored. Two mechanisms decide whether a member is written:
 * NullValueHandling.Ignore on a property drops it when it is null, and a public bool
 * ShouldSerializeX method, which Newtonsoft finds by name, is called before X is written. Some of
 * those methods read sibling fields, so related values must be set before serializing. The guards
 * act only on writing; reading JSON simply fills the keys it finds.
 */
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// Root object given to the serializer. Its single member ITR becomes the outer key, and ITR1
    /// is nested inside it. Class names never appear in the JSON; only property names do, so each
    /// key matches the property name exactly as written, unless the serializer is configured with a
    /// naming policy.
    /// </summary>
    public class ITR1_25MainJson
    {
        /// <summary>
        /// No property-level null rule applies, so a null ITR is handled by the serializer's own
        /// NullValueHandling setting and is not dropped here.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Holds every section and schedule type as a nested class, so code elsewhere refers to
        /// them as ITR1_25MainJson.ITRJson followed by the type name.
        /// </summary>
        public class ITRJson
        {
            /// <summary>
            /// Single child of ITR. Its name becomes the key that wraps every section below.
            /// </summary>
            public ITR1Json ITR1 { get; set; }
            /// <summary>
            /// Members without an attribute are passed to the serializer even when null. Members
            /// marked NullValueHandling.Ignore disappear from the output when left null, and that
            /// is how an unused schedule is left out of the return.
            /// </summary>
            public class ITR1Json
            {
                /// <summary>
                /// The sections from CreationInfo through Refund carry no null rule, so a caller
                /// that leaves one unset does not remove its key; the serializer's own setting
                /// decides how the null is written.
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
                /// From here on each schedule is optional in the output: a null reference removes
                /// the whole key. An empty but non-null object is still written, together with its
                /// zero amounts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80ggaJSon Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJSon Schedule80GGC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJSon Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DDJSon Schedule80DD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80UJSon Schedule80U { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EJSon Schedule80E { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEAJSon Schedule80EEA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEBJSon Schedule80EEB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80CJSon Schedule80C { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleUs24BJSon ScheduleUs24B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEA10_13AJSon ScheduleEA10_13A { get; set; }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTCG112AJSon LTCG112A { get; set; }
                /// <summary>
                /// Verification is the one member in this run with no attribute, so a null value
                /// here is not dropped by this class, unlike the schedules around it.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }
            }
            /// <summary>
            /// Metadata strings are passed through unchanged. Nothing here formats JSONCreationDate
            /// or works out Digest; the caller sets both.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer runs at construction, so every new instance already holds this
                /// city. When deserializing, the value stays unless the incoming JSON contains the
                /// key.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";

            }
            /// <summary>
            /// FormName, Description and AssessmentYear have no defaults and no guards, so they are
            /// written as null unless set.
            /// </summary>
            public class Form_ITR1Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                /// <summary>
                /// SchemaVer and FormVer both start with the same default text and are written with
                /// it unless a caller overwrites them.
                /// </summary>
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }
            public class PersonalinfoJson
            {
                /// <summary>
                /// Name block with no null rule. FirstName and MiddleName each have their own
                /// guard, while SurNameOrOrgName has none.
                /// </summary>
                public AssesseenameJson AssesseeName { get; set; }
                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing FirstName. Null or an empty string
                    /// drops the key, so a single-part name is written with only the surname field.
                    /// </summary>
                    public bool ShouldSerializeFirstName()
                    {
                        return !string.IsNullOrEmpty(FirstName);
                    }
                    public string MiddleName { get; set; }
                    /// <summary>
                    /// Same rule as FirstName: an empty middle name is left out rather than written
                    /// as "".
                    /// </summary>
                    public bool ShouldSerializeMiddleName()
                    {
                        return !string.IsNullOrEmpty(MiddleName);
                    }
                    /// <summary>
                    /// No ShouldSerialize method exists for this member, so it is offered to the
                    /// serializer even when null or empty.
                    /// </summary>
                    public string SurNameOrOrgName { get; set; }
                }
                public string PAN { get; set; }
                public AddressJon Address { get; set; }
                /// <summary>
                /// The address lines use two kinds of guard. ResidenceNo and LocalityOrArea rely
                /// only on Shared.IsValidText. ResidenceName and RoadOrStreet also carry
                /// NullValueHandling.Ignore, so a null there is dropped in any case, and a non-null
                /// value is written only if IsValidText also returns true.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// Written only when Shared.IsValidText returns true for the current value. The
                    /// rule that method applies is defined in Shared, not in this class.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                        => Shared.IsValidText(ResidenceNo);
                    /// <summary>
                    /// This attribute and ShouldSerializeResidenceName both have to allow the
                    /// value. The attribute removes null, and the method decides for non-null text.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                        => Shared.IsValidText(ResidenceName);
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet()
                        => Shared.IsValidText(RoadOrStreet);
                    /// <summary>
                    /// LocalityOrArea has no null attribute, so whether a null value is written
                    /// depends only on what Shared.IsValidText returns for null.
                    /// </summary>
                    public string LocalityOrArea { get; set; }
                    public bool ShouldSerializeLocalityOrArea()
                        => Shared.IsValidText(LocalityOrArea);
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Stored as an int, so an unset pin is written as 0 and leading zeros cannot
                    /// be kept.
                    /// </summary>
                    public int PinCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    public int CountryCodeMobile { get; set; }
                    /// <summary>
                    /// Both phone parts are numeric: an unset number reaches the serializer as 0,
                    /// and leading zeros are lost.
                    /// </summary>
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                }
                /// <summary>
                /// Kept as plain text. Whatever date layout the caller supplies is what appears in
                /// the JSON, and nothing here validates it.
                /// </summary>
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Null or empty drops the key completely, so a missing number never appears as "".
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    return !string.IsNullOrEmpty(AadhaarCardNo);
                }
            }
            /// <summary>
            /// Several members here depend on SeventhProvisio139. Only the exact string "N" hides
            /// them, and the comparison is ordinal, so null, "" or "n" all leave them written. Each
            /// guard reads the flags at the moment of writing, so the flags must be set before
            /// serializing.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// An int with no guard: it reaches the serializer as 0 when the caller never sets
                /// it.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string OptOutNewTaxRegime { get; set; }
                /// <summary>
                /// The regime choice is left out completely when null or empty.
                /// </summary>
                public bool ShouldSerializeOptOutNewTaxRegime()
                {
                    return !string.IsNullOrEmpty(OptOutNewTaxRegime);
                }

                public string SeventhProvisio139 { get; set; }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Hidden only when SeventhProvisio139 equals "N". For "Y" or null this flag is
                /// written, even when the flag itself is still null.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// An unset amount stays 0, but its guard below decides whether that 0 is written
                /// at all.
                /// </summary>
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Needs SeventhProvisio139 to be something other than "N" and
                /// IncrExpAggAmt2LkTrvFrgnCntryFlg to be exactly "Y". For example, ("Y","Y") writes
                /// the amount. ("Y","N") or ("Y",null) leaves it out. ("N","Y") also leaves it out,
                /// because the first check returns early.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                        return true;
                    return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Same gate as the foreign-travel flag above: written unless SeventhProvisio139 is
                /// "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Mirrors the 139ii amount but reads IncrExpAggAmt1LkElctrctyPrYrFlg instead. It
                /// is written only when the provisio flag is not "N" and this flag is "Y". An
                /// amount set while the flag is "N" is silently left out.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                        return true;
                    return false;
                }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by exact name, lower-case prefix included. If the
                /// property or the method is renamed without the other, the guard stops running and
                /// the value is written unconditionally.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// This list does not depend on SeventhProvisio139. A non-null list is written even
                /// when that flag is "N"; only a null list is dropped.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// Entry type for the list above. Both members are unguarded, so each entry writes
                /// its nature text and amount.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                public string ReceiptNo { get; set; }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate
                /// each disappear when null or empty. Each is checked on its own, and none depends
                /// on ReturnFileSec.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    return !string.IsNullOrEmpty(ReceiptNo);
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    return !string.IsNullOrEmpty(NoticeNo);
                }
                /// <summary>
                /// Dates here are strings, so the empty check is all the validation they get; any
                /// non-empty text is written as given.
                /// </summary>
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    return !string.IsNullOrEmpty(OrigRetFiledDate);
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    return !string.IsNullOrEmpty(NoticeDateUnderSec);
                }
                public string ItrFilingDueDate { get; set; }
                public bool ShouldSerializeItrFilingDueDate()
                {
                    return !string.IsNullOrEmpty(ItrFilingDueDate);
                }
            }
            /// <summary>
            /// Holds the salary, house-property, other-source and deduction figures as whole-number
            /// longs. No member derives one figure from another: NetSalary, IncomeFromSal,
            /// GrossTotIncome and TotalIncome hold whatever the caller computed. A long can never
            /// be null, so the null rules never hide one.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                /// <summary>
                /// Country-wise entries. A null list is dropped, and an empty list is still written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }
                public long IncomeNotifiedOther89A { get; set; }
                /// <summary>
                /// The whole exemption block is dropped when null. Inside it, the details list is
                /// dropped separately when null, while the total is a long and is always offered.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }
                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }

                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Returns true only when SalNatureDesc is exactly "OTH". Both later
                        /// branches return false, so for any other code the text is left out even
                        /// when it holds a value. When the code is "OTH" and the text is null, the
                        /// key is still offered to the serializer as null.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH")
                                return true;
                            if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            return false;
                        }

                        public long SalOthAmount { get; set; }
                    }
                    /// <summary>
                    /// Not summed from AllwncExemptUs10Dtls. The caller must set it to match the
                    /// entries, because nothing here recalculates it.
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
                /// Written when it has text, or when GrossRentReceived or InterestPayable is
                /// non-zero. For example, with TypeOfHP null, GrossRentReceived 0 and
                /// InterestPayable 150000 the method returns true, and the key is offered as null.
                /// With both amounts 0 and no text it is left out. A negative amount also counts as
                /// non-zero.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    return false;
                }
                /// <summary>
                /// These property figures have no guards, so they are offered whatever TypeOfHP
                /// holds; only the type label is conditional. AnnualValue, StandardDeduction and
                /// TotalIncomeOfHP are stored here, not worked out from rent and tax.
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
                /// The whole other-sources breakdown disappears when null. IncomeOthSrc above is an
                /// independent figure and is not summed from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public class OthersincJson
                {
                    /// <summary>
                    /// This list has no null rule, so a null list inside a non-null OthersInc is
                    /// not dropped here.
                    /// </summary>
                    public System.Collections.Generic.List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }

                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }
                        /// <summary>
                        /// Per-entry country amounts. The list is dropped when null and written as
                        /// [] when empty.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<NOT89AJson> NOT89A { get; set; }

                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }
                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike SalOthNatOfInc, this guard looks only at its own value: any
                        /// non-empty text is written, whatever OthSrcNatureDesc holds.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthSrcOthAmount { get; set; }
                        /// <summary>
                        /// Dividend and NOT89A period splits are each dropped when null, so an
                        /// entry that is neither kind can leave both unset.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            public class DaterangeJSon
                            {
                                /// <summary>
                                /// Five period buckets as separate longs. All five are written once
                                /// DateRange is non-null, with 0 for periods that have no income.
                                /// Nothing checks that they add up to OthSrcOthAmount.
                                /// </summary>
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
                            /// Same shape and member names as DividendIncJson.DaterangeJSon, but a
                            /// separate nested type. Both produce identical JSON, yet an instance
                            /// of one cannot be assigned to the other without copying field by
                            /// field.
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
                    }
                }
                public long DeductionUs57iia { get; set; }
                public long Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }
                public long GrossTotIncomeIncLTCG112A { get; set; }
                /// <summary>
                /// Carries the same section amounts as DeductUndChapVIA below, plus four text
                /// fields: PRANNum, Section80DDBUsrType, NameOfSpecDisease80DDB and Form10BAAckNum.
                /// The two objects are filled separately, and nothing here keeps their amounts in
                /// step.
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
                    /// The account number is left out when null or empty. Section80CCDEmployer and
                    /// the other 80CCD amounts are written either way.
                    /// </summary>
                    public bool ShouldSerializePRANNum()
                    {
                        return !string.IsNullOrEmpty(PRANNum);
                    }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public string Section80DDBUsrType { get; set; }
                    /// <summary>
                    /// The two 80DDB text fields are dropped independently when empty. Section80DDB
                    /// is a long and is written either way, so an amount can appear without its
                    /// describing text.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        return !string.IsNullOrEmpty(Section80DDBUsrType);
                    }
                    public string NameOfSpecDisease80DDB { get; set; }
                    public bool ShouldSerializeNameOfSpecDisease80DDB()
                    {
                        return !string.IsNullOrEmpty(NameOfSpecDisease80DDB);
                    }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    /// <summary>
                    /// The acknowledgement number is omitted when empty, while Section80GG beside
                    /// it is a long and is always offered.
                    /// </summary>
                    public string Form10BAAckNum { get; set; }
                    public bool ShouldSerializeForm10BAAckNum()
                    {
                        return !string.IsNullOrEmpty(Form10BAAckNum);
                    }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Not computed from the sections above. A caller that changes any section
                    /// amount must also update this total.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// Every member of this type is a long, so once the object is non-null the whole
                /// block is written in full, with zeros for unused sections. It has no null rule of
                /// its own.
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
                /// <summary>
                /// Exempt income block, dropped when null. Its list is dropped separately when
                /// null, while the total is always offered.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }
                public class Exemptincagriothus10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }

                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Any non-empty text is written. Unlike the salary allowance guard, this
                        /// one does not check NatureDesc.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            return true;
                        }
                        public long OthAmount { get; set; }
                    }
                    /// <summary>
                    /// Holds the caller's total. It is not summed from ExemptIncAgriOthUs10Dtls.
                    /// </summary>
                    public long ExemptIncAgriOthUs10Total { get; set; }
                }
            }
            /// <summary>
            /// Tax figures are stored, not computed. Rebate, cess, relief and interest arrive
            /// already worked out, and nothing checks that GrossTaxLiability, NetTaxLiability or
            /// TotTaxPlusIntrstPay agree with their parts.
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
                /// <summary>
                /// TotalIntrstPay sits beside the IntrstPay breakdown as an independent value. The
                /// breakdown object has no null rule, so leaving it null does not drop its key.
                /// </summary>
                public long TotalIntrstPay { get; set; }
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
            /// TotalTaxesPaid and BalTaxPayable are plain fields. Keeping them consistent with
            /// AdvanceTax, TDS, TCS and SelfAssessmentTax is up to the caller.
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
                /// Sits beside TaxesPaid rather than inside it, so its key appears directly under
                /// TaxPaid.
                /// </summary>
                public long BalTaxPayable { get; set; }
            }
            /// <summary>
            /// RefundDue is a stored amount. Nothing here ties it to BalTaxPayable or to the
            /// account chosen for refund.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    /// <summary>
                    /// The account list has no null rule. Each entry writes IFSCCode, BankName,
                    /// BankAccountNo and UseForRefund with no guard.
                    /// </summary>
                    public System.Collections.Generic.List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }

                        public string BankName { get; set; }

                        public string BankAccountNo { get; set; }

                        public string AccountType { get; set; }
                        /// <summary>
                        /// AccountType alone is dropped when null or empty, so an entry can appear
                        /// without it.
                        /// </summary>
                        public bool ShouldSerializeAccountType()
                        {
                            return !string.IsNullOrEmpty(AccountType);
                        }
                        public string UseForRefund { get; set; }
                    }
                }
            }
            /// <summary>
            /// Four donation categories. Each is dropped when null, and each holds a list of
            /// DoneewithpanJson entries with cash, other-mode, total and eligible totals. The
            /// schedule-level totals at the end are separate fields, not sums taken from the
            /// categories.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    /// <summary>
                    /// Inside a category that is present, DoneeWithPan has no null rule. Leaving
                    /// the whole category null is what removes it; a category object with a null
                    /// list still writes its key.
                    /// </summary>
                    public System.Collections.Generic.List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public System.Collections.Generic.List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public System.Collections.Generic.List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public class Don50percentapprreqdJson
                {
                    public System.Collections.Generic.List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// One entry type shared by all four categories, so any change to it changes the
                /// JSON of every category. AddressDetail uses the shared AddressdetailJson type.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// ArnNbr has no guard, unlike most optional text in this file, so it is
                    /// offered even when empty or null.
                    /// </summary>
                    public string ArnNbr { get; set; }

                    public AddressdetailJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// The scientific-research and rural-development donation list is dropped when null.
            /// The four schedule totals are separate fields that the caller fills.
            /// </summary>
            public class Schedule80ggaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Written only when DonationAmtCash is non-zero, so a cash amount of 0 hides
                    /// any date the caller set. A non-zero amount with no date offers the key as
                    /// null.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (DonationAmtCash == 0)
                            return false;
                        else
                            return true;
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
            /// Political-contribution details list, dropped when null. Its totals are stored
            /// separately, not summed.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public class Schedule80GGCDetailsJson
                {
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// DonationDate, TransactionRefNum and IFSCCode have no guards, so each is
                    /// offered for every entry, even a cash-only one.
                    /// </summary>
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
            /// Splits health spending into self and family and into parents, each with a
            /// senior-citizen variant. The four HIDtls wrappers share one shape and the
            /// Sch80DInsDtlsJson entry type, but they are distinct classes.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJSon
                {
                    /// <summary>
                    /// The two senior-citizen flags are plain strings and control nothing here.
                    /// Every amount below is offered whatever SeniorCitizenFlag or
                    /// ParentsSeniorCitizenFlag holds.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// The four insurance-detail blocks are the only optional members of this
                    /// group, and each is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// The eligible deduction is stored as the caller computed it. Nothing derives
                    /// it from the premiums and expenses above.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
                public class Sec80DSelfFamHIDtlsJson
                {
                    public System.Collections.Generic.List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    /// <summary>
                    /// TotalPayments is an independent field. It is not summed from Sch80DInsDtls.
                    /// </summary>
                    public long TotalPayments { get; set; }
                }
                public class Sec80DSelfFamSrCtznHIDtlsJson
                {
                    public System.Collections.Generic.List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public class Sec80DParentsHIDtlsJson
                {
                    public System.Collections.Generic.List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public class Sec80DParentsSrCtznHIDtlsJson
                {
                    public System.Collections.Generic.List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                /// <summary>
                /// Insurer entry shared by all four wrappers, so changing it changes every
                /// health-insurance list.
                /// </summary>
                public class Sch80DInsDtlsJson
                {
                    public string InsurerName { get; set; }
                    public string PolicyNo { get; set; }
                    public long HealthInsAmt { get; set; }
                }
            }
            /// <summary>
            /// Most text members are dropped when null or empty. NatureOfDisability is dropped only
            /// when null, so an empty string is still written. DeductionAmount is a long and is
            /// always offered.
            /// </summary>
            public class Schedule80DDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                /// <summary>
                /// Both guards apply here. The attribute removes null and the method removes "", so
                /// the method alone would give the same result.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability()
                {
                    return !string.IsNullOrEmpty(TypeOfDisability);
                }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    return !string.IsNullOrEmpty(DependentType);
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    return !string.IsNullOrEmpty(DependentPan);
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    return !string.IsNullOrEmpty(DependentAadhaar);
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    return !string.IsNullOrEmpty(Form10IAFilingDate);
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    return !string.IsNullOrEmpty(Form10IAAckNum);
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    return !string.IsNullOrEmpty(UDIDNum);
                }
            }
            /// <summary>
            /// Same pattern as Schedule80DDJSon without the dependent fields. TypeOfDisability
            /// relies only on its method, which already covers null.
            /// </summary>
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                /// <summary>
                /// This member has no null attribute; its ShouldSerialize method drops both null
                /// and "".
                /// </summary>
                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability()
                {
                    return !string.IsNullOrEmpty(TypeOfDisability);
                }
                public long DeductionAmount { get; set; }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    return !string.IsNullOrEmpty(Form10IAAckNum);
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    return !string.IsNullOrEmpty(UDIDNum);
                }
            }
            /// <summary>
            /// Loan entries list, dropped when null. Each entry's DateofLoan is omitted when empty,
            /// while the lender fields and amounts are always offered. TotalInterest80E is stored,
            /// not summed.
            /// </summary>
            public class Schedule80EJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }
                public class Schedule80EDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        return !string.IsNullOrEmpty(DateofLoan);
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80E { get; set; }
                }
                public long TotalInterest80E { get; set; }
            }
            /// <summary>
            /// Same entry layout as the 80E schedule, but as its own nested type, so entries cannot
            /// be moved between the two lists without copying.
            /// </summary>
            public class Schedule80EEJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }
                public class Schedule80EEDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        return !string.IsNullOrEmpty(DateofLoan);
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EE { get; set; }
                }
                public long TotalInterest80EE { get; set; }
            }
            /// <summary>
            /// Third copy of the loan layout. It differs from the 80E and 80EE versions only in its
            /// interest member's name.
            /// </summary>
            public class Schedule80EEAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }
                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        return !string.IsNullOrEmpty(DateofLoan);
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EEA { get; set; }
                }
                /// <summary>
                /// 80EEA alone adds a schedule-level property value beside the interest total. It
                /// is a long and is always offered.
                /// </summary>
                public long PropStmpDtyVal { get; set; }
                public long TotalInterest80EEA { get; set; }
            }
            /// <summary>
            /// Loan layout for 80EEB. It differs from the others by carrying a vehicle registration
            /// on each entry.
            /// </summary>
            public class Schedule80EEBJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }
                public class Schedule80EEBDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        return !string.IsNullOrEmpty(DateofLoan);
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    /// <summary>
                    /// VehicleRegNo has no guard, so each entry offers it even when it is empty or
                    /// null.
                    /// </summary>
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }
                public long TotalInterest80EEB { get; set; }
            }
            /// <summary>
            /// 80C entries pair an amount with an identification string. TotalAmt is not computed
            /// from them.
            /// </summary>
            public class Schedule80CJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }
                public class Schedule80CDtlsJson
                {
                    /// <summary>
                    /// Amount is a long, so an entry always carries a number even when the caller
                    /// leaves it unset.
                    /// </summary>
                    public long Amount { get; set; }
                    public string IdentificationNo { get; set; }
                }
                public long TotalAmt { get; set; }
            }
            /// <summary>
            /// Housing-loan interest schedule using the shared loan layout once more as its own
            /// type. TotalInterestUs24B is stored, not summed.
            /// </summary>
            public class ScheduleUs24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ScheduleUs24BDtlsJson> ScheduleUs24BDtls { get; set; }
                public class ScheduleUs24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        return !string.IsNullOrEmpty(DateofLoan);
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
                public long TotalInterestUs24B { get; set; }
            }
            /// <summary>
            /// Placeofwork is the only member dropped when null. The eight amounts are longs that
            /// nothing here computes; EligbleExmpAllwncUs13A, for example, is not derived from
            /// ActlHRARecv, ActlRentPaid10Per or Sal40Or50Per.
            /// </summary>
            public class ScheduleEA10_13AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
            /// Salary TDS entries, each naming the employer through the shared
            /// EmployerordeductororcollectdetlJson. TotalTDSonSalaries is independent of the list.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public System.Collections.Generic.List<TdsonsalaryJson> TDSonSalary { get; set; }
                public class TdsonsalaryJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
                public long TotalTDSonSalaries { get; set; }
            }
            /// <summary>
            /// Non-salary TDS entries. TotPaidOnAmt and ClaimOutOfTotTDSOnAmtPaid are separate
            /// figures, and nothing checks that the claim stays within the deducted amount.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public System.Collections.Generic.List<TdsonoththansalJson> TDSonOthThanSal { get; set; }
                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public string TDSSection { get; set; }
                    public long AmtForTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TotTDSOnAmtPaid { get; set; }
                    public long ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }
                public long TotalTDSonOthThanSals { get; set; }
            }
            /// <summary>
            /// Tenant TDS schedule. Its total is declared before the list but, like the others, is
            /// not derived from it.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details { get; set; }
                public System.Collections.Generic.List<Tds3detailsJson> TDS3Details { get; set; }
                public class Tds3detailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// AadhaarofTenant is dropped when empty, while PANofTenant has no guard and is
                    /// always offered.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        return !string.IsNullOrEmpty(AadhaarofTenant);
                    }
                    public string TDSSection { get; set; }
                    public string NameOfTenant { get; set; }

                    public long GrsRcptToTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                }
            }
            /// <summary>
            /// TCS entries reuse the same collector-detail type as the TDS schedules. TotalSchTCS
            /// is stored separately.
            /// </summary>
            public class ScheduletcsJSon
            {
                public long TotalSchTCS { get; set; }
                public System.Collections.Generic.List<TCSJson> TCS { get; set; }
                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtTaxCollected { get; set; }
                    public string CollectedYr { get; set; }
                    public long TotalTCS { get; set; }
                    /// <summary>
                    /// The claimed amount is independent of TotalTCS; nothing here limits it.
                    /// </summary>
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }
            /// <summary>
            /// Challan entries. Only PaymentType has a guard, and TotalTaxPayments is not summed
            /// from the list.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public System.Collections.Generic.List<TaxpaymentJson> TaxPayment { get; set; }
                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// An empty PaymentType is left out of its entry, while BSRCode, DateDep,
                    /// SrlNoOfChaln and Amt are always offered.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        return !string.IsNullOrEmpty(PaymentType);
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// Numeric, so an unset serial reaches the serializer as 0 and leading zeros
                    /// are lost.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public long TotalTaxPayments { get; set; }
            }
            /// <summary>
            /// LongCap112A is stored beside sale consideration and cost, and is not computed from
            /// them here.
            /// </summary>
            public class LTCG112AJSon
            {
                public long TotSaleCnsdrn { get; set; }
                public long TotCstAcqisn { get; set; }
                public long LongCap112A { get; set; }
            }
            /// <summary>
            /// Declaration names and PAN, plus capacity and place. No member here has a guard.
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
                /// <summary>
                /// Capacity and Place are plain strings, written as null when unset unless the
                /// serializer settings drop nulls.
                /// </summary>
                public string Capacity { get; set; }
                public string Place { get; set; }
            }
            /// <summary>
            /// Preparer details, dropped as a block by the ITR1 attribute when null. ReImbFrmGov is
            /// a long and is always offered once the block exists.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            /// <summary>
            /// Address type shared by the 80G and 80GGA donee entries, so a change here alters both
            /// schedules.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is a long here and an int in the personal address. Either way a numeric
                /// field cannot keep leading zeros.
                /// </summary>
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Deductor or collector identity, shared by salary TDS, other TDS and TCS entries.
            /// Neither member has a guard.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
