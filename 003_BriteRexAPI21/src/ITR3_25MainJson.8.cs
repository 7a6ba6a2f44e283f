/*
 * Defines the Newtonsoft.Json object model for the deduction schedules: the nested classes mirror
 * the JSON nesting, so serializing an ITRJSon writes each schedule's objects, lists and totals,
 * and deserializing reads them back. Amounts are long, so they are written as whole numbers, zero
 * included, under default settings. Optional sub-objects and lists carry NullValueHandling.Ignore,
 * so a null leaves the key out instead of writing null. Optional strings use Json.NET's
 * ShouldSerialize-plus-property-name convention, which skips the key when the string is null or
 * empty. No type computes anything: every total is set by the caller, and no call order is needed.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80GJSon
            {
                /// <summary>
                /// Left out of the written JSON when null. When set, it nests one object with its
                /// own donee list and four totals.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }

                /// <summary>
                /// Schedule-wide totals: cash, other mode, their total and the eligible part. They
                /// are written even when 0, and nothing here derives them from the category totals.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// One donation category: donee rows plus four totals in the cash, other mode,
                /// total, eligible pattern. The three category classes below repeat this shape but
                /// use their own total names, so the JSON keys differ per category.
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    /// <summary>
                    /// These are plain setters. No getter adds up the DoneeWithPan rows, so keeping
                    /// the totals consistent with the rows is the caller's job.
                    /// </summary>
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }

                /// <summary>
                /// Same shape as Don100PercentJson. Only the total names change, which changes the
                /// keys written.
                /// </summary>
                public class Don50PercentNoApprReqdJson
                {
                    /// <summary>
                    /// Omitted when null, so a category with no donees can still write its four
                    /// zero totals.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                

                /// <summary>
                /// Category class with the same layout. Its eligible total sits apart from the
                /// other three but is written like them.
                /// </summary>
                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }

                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }


                /// <summary>
                /// Category class used by the Don50PercentApprReqd property above. Its rows are
                /// written only when the list is non-null.
                /// </summary>
                public class Don50PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }

                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// One donee row, shared by all four categories, so changing a property here
                /// changes the JSON of every category's list.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// Optional. The ShouldSerializeArnNbr method below decides whether this key
                    /// appears at all.
                    /// </summary>
                    public string ArnNbr { get; set; }

                    /// <summary>
                    /// Json.NET finds this public bool method by its name and calls it before
                    /// writing ArnNbr. Null and "" both give false, so an empty string is dropped
                    /// just like null, rather than written as an empty value. Only writing is
                    /// affected: an ArnNbr key in input JSON is still read.
                    /// </summary>
                    public bool ShouldSerializeArnNbr()
                    {
                        if (!string.IsNullOrEmpty(this.ArnNbr)) return true;
                        return false;
                    }
                    
                    /// <summary>
                    /// Has no null handling attribute, so under default settings a null address is
                    /// written as null rather than left out.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    /// Per-donee amounts in the same cash, other mode, total pattern as the
                    /// category totals. Each defaults to 0 and is written as a number.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }

                    /// <summary>
                    /// Set directly by the caller. No code in the row caps or derives it from
                    /// DonationAmt.
                    /// </summary>
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Holds one optional block. With Sec80DSelfFamSrCtznHealth null, the schedule
            /// serializes as an empty object {}.
            /// </summary>
            public class Schedule80DJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                /// <summary>
                /// Four tiers: self and family, self and family senior citizen, parents, and
                /// parents senior citizen. Each tier has an amount, a premium, an optional
                /// insurer-detail block and a check-up amount. The two senior citizen tiers also
                /// carry a medical expense amount, and one eligible figure covers all four tiers.
                /// </summary>
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// The flags are strings, not bools, so the JSON holds whatever text the caller
                    /// sets. No attribute or ShouldSerialize method covers them, so a null flag is
                    /// written as null under default settings.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// Each of the four detail blocks is dropped when null, so a tier with no
                    /// insurer rows writes only its amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }

                    public long PrevHlthChckUpSlfFam { get; set; }

                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Detail block for the self and family senior citizen tier. Like the other
                    /// three, it is omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }

                    /// <summary>
                    /// Appears only in the two senior citizen tiers, placed after that tier's
                    /// check-up amount. By default Json.NET writes keys in declaration order.
                    /// </summary>
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    /// <summary>
                    /// Parents tier detail block, dropped when null like the rest.
                    /// </summary>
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
                    /// Set directly. Nothing in the class derives it from the tier amounts, so the
                    /// caller must keep it consistent.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }

                    /// <summary>
                    /// The four detail classes have identical members but are separate types, one
                    /// per tier property. All four reuse Sch80DInsDtlsJson for their rows.
                    /// </summary>
                    public class Sec80DSelfFamHIDtlsJson
                    {
                        /// <summary>
                        /// Unlike the schedule-level lists, this one has no null handling
                        /// attribute, so a null list follows the serializer's own null setting.
                        /// </summary>
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        
                        /// <summary>
                        /// Not computed from the rows' HealthInsAmt values. The caller must keep
                        /// the total and the rows in step.
                        /// </summary>
                        public long TotalPayments { get; set; }                        
                    }

                    public class Sec80DSelfFamSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        
                        public long TotalPayments { get; set; }                        
                    }

                    public class Sec80DParentsHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        
                        public long TotalPayments { get; set; }                        
                    }

                    public class Sec80DParentsSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        
                        public long TotalPayments { get; set; }                        
                    }

                    /// <summary>
                    /// One insurer row: name and policy number as strings, and the premium as a
                    /// whole-number long.
                    /// </summary>
                    public class Sch80DInsDtlsJson
                    {
                        public string InsurerName { get; set; }
                        public string PolicyNo { get; set; }
                        public long HealthInsAmt { get; set; }
                    }
                }

            }

            /// <summary>
            /// Same list-plus-four-totals layout as the donation categories, but with its own row
            /// type, whose donee name key is NameOfDonee rather than DoneeWithPanName.
            /// </summary>
            public class Schedule80RAJson
            {
                /// <summary>
                /// Omitted when null. The four totals below are written either way.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }

                public long TotalDonationAmtCash80RA { get; set; }
                public long TotalDonationAmtOtherMode80RA { get; set; }
                public long TotalDonationsUs80RA { get; set; }
                public long TotalEligibleDonationAmt80RA { get; set; }

                /// <summary>
                /// A row carries name, address, PAN and three amounts. None of its strings has a
                /// ShouldSerialize method, so empty strings are written as "".
                /// </summary>
                public class DonationDtlsRsrchAssctnJson
                {
                    public string NameOfDonee { get; set; }
                    
                    /// <summary>
                    /// No null handling attribute, so under default settings a null address writes
                    /// null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Same layout as Schedule80RAJson, except that each row starts with an extra string
            /// key.
            /// </summary>
            public class Schedule80GGAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

                /// <summary>
                /// RelevantClauseUndrDedClaimed is declared first, so by default it is the first
                /// key written in each row.
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Rows hold no donee name or address. Instead they record date, payment reference and
            /// bank code next to the amounts.
            /// </summary>
            public class Schedule80GGCJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }

                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }

                public class Schedule80GGCDetailsJson
                {
                    /// <summary>
                    /// A plain string. No format is checked or applied here, so the caller's text
                    /// goes into the JSON unchanged.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// These two strings have no ShouldSerialize method, so under default settings
                    /// a null value is written as null.
                    /// </summary>
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Rows of amount and identification number. TotalAmt is set separately and not summed
            /// from the rows.
            /// </summary>
            public class Schedule80CJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }

                public long TotalAmt { get; set; }

                public class Schedule80CDtlsJson
                {
                    public long Amount { get; set; }
                    public string IdentificationNo { get; set; }
                }
            }

            /// <summary>
            /// The optional strings after DeductionAmount each have a ShouldSerialize method, so
            /// they appear only when non-empty. TypeOfDisability and DeductionAmount have no such
            /// method.
            /// </summary>
            public class Schedule80DDJson
            {
                /// <summary>
                /// This attribute covers NatureOfDisability alone, not the properties after it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public string TypeOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                /// <summary>
                /// Each ShouldSerialize method in this class returns false for both null and "", so
                /// Json.NET leaves that key out. For example, DependentPan set to "" and UDIDNum
                /// set to a non-empty value write only the UDIDNum key of the two.
                /// </summary>
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(this.DependentType))
                        return false;
                    return true;
                }
                public string DependentPan { get; set; }
                /// <summary>
                /// Same empty-or-null rule as DependentType. It affects only serialization, not
                /// reading.
                /// </summary>
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(this.DependentPan))
                        return false;
                    return true;
                }

                public string DependentAadhaar { get; set; }
                /// <summary>
                /// Same rule: a blank Aadhaar value is omitted instead of written as "".
                /// </summary>
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(this.DependentAadhaar))
                        return false;
                    return true;
                }
                public string Form10IAFilingDate { get; set; }

                /// <summary>
                /// Kept as a string, so the caller's date text is written unchanged when non-empty.
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(this.Form10IAFilingDate))
                        return false;
                    return true;
                }
                public string Form10IAAckNum { get; set; }
                /// <summary>
                /// Paired with the filing date above, but each is tested on its own. One key can
                /// appear without the other.
                /// </summary>
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(this.Form10IAAckNum))
                        return false;
                    return true;
                }
                public string UDIDNum { get; set; }
                /// <summary>
                /// Omitted when null or empty, like the other conditional strings.
                /// </summary>
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(this.UDIDNum))
                        return false;
                    return true;
                }
                public string FormAckNum11A { get; set; }
                /// <summary>
                /// Last conditional key of the class, omitted under the same rule.
                /// </summary>
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (string.IsNullOrEmpty(this.FormAckNum11A))
                        return false;
                    return true;
                }
            }

            /// <summary>
            /// The disability fields of Schedule80DDJson without the dependent ones. The
            /// conditional properties use the same null-or-empty test.
            /// </summary>
            public class Schedule80UJson
            {
                /// <summary>
                /// Covers NatureOfDisability only. TypeOfDisability has no null handling.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public string TypeOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }

                /// <summary>
                /// Returns false for null or "", so the filing date key is skipped in both cases.
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(this.Form10IAFilingDate))
                        return false;
                    return true;
                }
                public string Form10IAAckNum { get; set; }
                /// <summary>
                /// Same test for the acknowledgement number.
                /// </summary>
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(this.Form10IAAckNum))
                        return false;
                    return true;
                }
                public string UDIDNum { get; set; }
                /// <summary>
                /// Same test for UDIDNum.
                /// </summary>
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(this.UDIDNum))
                        return false;
                    return true;
                }
                public string FormAckNum11A { get; set; }
                /// <summary>
                /// Same test for FormAckNum11A.
                /// </summary>
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (string.IsNullOrEmpty(this.FormAckNum11A))
                        return false;
                    return true;
                }
            }

            /// <summary>
            /// Loan rows plus TotalInterest80E, which the caller sets; it is not summed from the
            /// rows' Interest80E.
            /// </summary>
            public class Schedule80EJson
            {
                /// <summary>
                /// Omitted when null. The total is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }

                public long TotalInterest80E { get; set; }

                /// <summary>
                /// The date and account fields are strings. Only DateofLoan is conditional; the
                /// other strings are written even when null or empty.
                /// </summary>
                public class Schedule80EDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Drops DateofLoan when it is null or "", so a row without a date simply lacks
                    /// the key.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(this.DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80E { get; set; }
                }
            }

            /// <summary>
            /// Same loan layout as Schedule80EJson, with its own interest key names.
            /// </summary>
            public class Schedule80EEJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }

                public long TotalInterest80EE { get; set; }

                public class Schedule80EEDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Same null-or-empty rule for the loan date as in the other loan rows.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(this.DateofLoan))
                            return false;
                        return true;
                    }

                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EE { get; set; }
                }
            }

            /// <summary>
            /// Adds PropStmpDtyVal at schedule level, beside the total interest. Both are longs and
            /// always written.
            /// </summary>
            public class Schedule80EEAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }

                public long PropStmpDtyVal { get; set; }
                public long TotalInterest80EEA { get; set; }

                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Same conditional date rule as the other loan schedules.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(this.DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EEA { get; set; }
                }
            }

            /// <summary>
            /// Loan layout like the others, with one extra string per row.
            /// </summary>
            public class Schedule80EEBJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }

                public long TotalInterest80EEB { get; set; }

                public class Schedule80EEBDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Skips the date key when it is null or "", as in the other loan rows.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(this.DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    /// <summary>
                    /// VehicleRegNo has no ShouldSerialize method, so it is written even when
                    /// empty.
                    /// </summary>
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }
            }

            /// <summary>
            /// DeductUs80_IA_4_iv has no null handling attribute, so under default settings a null
            /// value writes null.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }
                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }

                public long TotSchedule80_IA { get; set; }

                /// <summary>
                /// A location or description code plus an optional list of amount rows.
                /// </summary>
                public class DeductUs80_IA_4_ivJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// Omitted when null, leaving only the code key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }

            /// <summary>
            /// Four sub-blocks with the same two members. Only DeductFruitVegUs80_IB_11A_Und is
            /// dropped when null; the other three follow the serializer's null setting.
            /// </summary>
            public class Schedule80_IBJSon
            {
                public string Sch80SectionCode { get; set; }

                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }

                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }

                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }

                /// <summary>
                /// Set by the caller, not derived from the sub-blocks.
                /// </summary>
                public long TotSchedule80_IB { get; set; }

                /// <summary>
                /// Each sub-block class repeats the code plus list pattern under its own type name.
                /// </summary>
                public class DeductMinOilUs80_IB_9_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductHousUs80_IB_10_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductFruitVegUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }

                    /// <summary>
                    /// As in the sibling classes, a null list is omitted.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductFoodGrainUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }

            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// Section code string. It has no null handling, so under default settings null is
                /// written.
                /// </summary>
                public string Sch80SectionCode { get; set; }

                /// <summary>
                /// The three state blocks with this attribute are dropped when null.
                /// DeductInNorthEast below has none.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

                /// <summary>
                /// Has no null handling attribute, so a null value writes null under default
                /// settings.
                /// </summary>
                public DeductInNorthEastJson DeductInNorthEast { get; set; }

                /// <summary>
                /// Set directly, not summed from the state blocks.
                /// </summary>
                public long TotSchedule80_IC { get; set; }

                /// <summary>
                /// The state classes share one shape: a code and an optional list of amount rows.
                /// </summary>
                public class DeductInSikkim_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductInHimachalP_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public class DeductInUttaranchal_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                public partial class DeductInNorthEastJson
                {
                    /// <summary>
                    /// Seven state properties, none with a null handling attribute, so under
                    /// default settings each null one is written as null.
                    /// </summary>
                    public Assam_UndJson Assam_Und { get; set; }

                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }

                    public Manipur_UndJson Manipur_Und { get; set; }

                    public Mizoram_UndJson Mizoram_Und { get; set; }

                    public Meghalaya_UndJson Meghalaya_Und { get; set; }

                    public Nagaland_UndJson Nagaland_Und { get; set; }

                    /// <summary>
                    /// Last state property. By default it is written last because Json.NET follows
                    /// declaration order.
                    /// </summary>
                    public Tripura_UndJson Tripura_Und { get; set; }
                }
            }
        }
    }
}
