/*
 * Describes, as nested classes that Newtonsoft.Json converts to and from JSON, the deduction and
 * adjustment schedules held under ITRJSon: ICDS profit effects, the 10AA deduction, the 80G, 80RA,
 * 80GGA and 80GGC donation schedules, 80C, 80D, 80DD and 80U, the 80E, 80EE, 80EEA and 80EEB loan
 * schedules, and the 80_IA and 80_IB blocks. The classes hold data only. Their one behaviour is
 * output control: NullValueHandling.Ignore drops null nested objects and lists, and the
 * ShouldSerialize methods drop null or empty strings. Totals sit beside their detail rows as
 * separate longs, and nothing here computes or checks them, so whoever fills an object must keep
 * each total in step with its rows.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Converters;




namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ITR3ScheduleUDJSon
            {
                public partial class ScheduleUDJson
                {
                    /// <summary>
                    /// Both amounts are plain longs with no attribute or ShouldSerialize method, so
                    /// an unset value goes out as 0 rather than being left out.
                    /// </summary>
                    public long AmtAllowSOCY { get; set; }
                    public long AllowBalCFNY { get; set; }
                }
            }
            /// <summary>
            /// Each of the ten ICDS detail properties below is dropped from the JSON when null. A
            /// caller with only inventory and revenue figures sets just those two, and the other
            /// eight keys do not appear. The same setting makes deserialization skip a property
            /// whose incoming value is null, leaving it at its current value.
            /// </summary>
            public class ScheduleICDSJSon
            {
                /// <summary>
                /// Accounting Policy effect
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson AccPolicyAmtDetl { get; set; }

                /// <summary>
                /// Inventory ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson InventoriesValueDetl { get; set; }

                /// <summary>
                /// Construction Contracts ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ConstContractsAmtDetl { get; set; }

                /// <summary>
                /// Revenue Recognition ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson RevenueRcgAmtDetl { get; set; }

                /// <summary>
                /// Tangible Fixed Asset ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson TangibleFixedAssetDetl { get; set; }

                /// <summary>
                /// Foreign Exchange Rates ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ForeignExgRatesDetl { get; set; }

                /// <summary>
                /// Govt Grants ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson GovtGrantsDetl { get; set; }

                /// <summary>
                /// Loans or Borrowings Securities ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson SecuritiesDetl { get; set; }

                /// <summary>
                /// Borrowing Cost ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson BorrowingCostsDetl { get; set; }

                /// <summary>
                /// Prov Contigent Liabilities ICDS Info
                /// </summary>

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ProvAssetsDetl { get; set; }

                /// <summary>
                /// Total ICDS Info
                /// </summary>

                public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                /// <summary>
                /// Carries only increase and decrease, with no NetEffect field, unlike
                /// ICDSinfoJson. The TotalNetAmtDetl property that holds it has no
                /// NullValueHandling attribute, so under default serializer settings a null value
                /// is written as an explicit null instead of being omitted.
                /// </summary>
                public class TotalNetAmtDetlJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                }

                /// <summary>
                /// Shared shape for all ten ICDS detail properties. The three amounts have
                /// independent setters and nothing here derives NetEffect from the other two. With
                /// IncreaseInProfit 5000 and DecreaseInProfit 2000, NetEffect stays 0 unless the
                /// caller sets it.
                /// </summary>
                public class ICDSinfoJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                    public long NetEffect { get; set; }
                }
            }
            /// <summary>
            /// A chain of single objects leads down to Undertaking. Only the innermost list of
            /// per-year rows is dropped when null, while a null DeductSEZ, DedUs10Detail or
            /// Undertaking is written as null under default settings.
            /// </summary>
            public class Schedule10AAJSon
            {
                public DeductSEZJson DeductSEZ { get; set; }

                public class DeductSEZJson
                {
                    public DedUs10DetailJson DedUs10Detail { get; set; }

                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }

                        /// <summary>
                        /// Stored separately from the rows and not summed from
                        /// DedFromUndertakingWithAy here.
                        /// </summary>
                        public long TotalDedUs10Sub { get; set; }

                        public class UndertakingJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                            public class DedFromUndertakingWithAyJson
                            {
                                /// <summary>
                                /// Kept as a string, so whatever the caller puts in passes through
                                /// unparsed and unchecked.
                                /// </summary>
                                public string AssmtYrUnit { get; set; }
                                public long DedUs10Sub { get; set; }
                            }
                        }
                    }
                }
            }
            /// <summary>
            /// Four donation categories, each optional and dropped from output when null, plus four
            /// schedule-wide totals. The totals are independent of the categories. A cash total of
            /// 1000 in Don100Percent and 500 in Don50PercentNoApprReqd does not make
            /// TotalDonationsUs80GCash 1500 unless the caller sets it.
            /// </summary>
            public class Schedule80GJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }


                public long TotalDonationsUs80GCash { get; set; }

                public long TotalDonationsUs80GOtherMode { get; set; }

                public long TotalDonationsUs80G { get; set; }

                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// The four category classes share one layout: an optional DoneeWithPan list plus
                /// cash, other-mode, total and eligible sums that are set by the caller, not
                /// derived from the list.
                /// </summary>
                public class Don100PercentJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentCash { get; set; }

                    public long TotDon100PercentOtherMode { get; set; }

                    public long TotDon100Percent { get; set; }

                    public long TotEligibleDon100Percent { get; set; }
                }

                public class Don50PercentNoApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon50PercentNoApprReqdCash { get; set; }

                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }

                    public long TotDon50PercentNoApprReqd { get; set; }

                    public long TotEligibleDon50Percent { get; set; }
                }

                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentApprReqdCash { get; set; }

                    public long TotDon100PercentApprReqdOtherMode { get; set; }

                    public long TotDon100PercentApprReqd { get; set; }

                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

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
                /// One donee row, reused by all four categories. Of its strings, only ArnNbr can be
                /// left out of the JSON; a null DoneeWithPanName or DoneePAN is still written.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// Follows Newtonsoft's ShouldSerialize naming convention, so the serializer
                    /// calls it before writing ArnNbr and skips the key when it returns false. A
                    /// null or empty ArnNbr is omitted, while a single space counts as non-empty
                    /// and is written.
                    /// </summary>
                    public bool ShouldSerializeArnNbr()
                    {
                        if (!string.IsNullOrEmpty(ArnNbr)) return true; else return false;
                    }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }


            }
            /// <summary>
            /// Holds only the one nested block, which is dropped from output when null.
            /// </summary>
            public class Schedule80DJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                /// <summary>
                /// Keeps self, family, senior citizen and parent amounts in one flat object. The
                /// two flags are strings taken as given. None of the long fields,
                /// EligibleAmountOfDedn included, is derived from another here, so every amount
                /// must be filled by the caller.
                /// </summary>
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /* <!-- Individual, HUF and less than 60 years of age --> */
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    /* <!-- Information about insurance payment for Self and Family --> */
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }

                    public long PrevHlthChckUpSlfFam { get; set; }
                    /* <!-- Individual, HUF and 60 years of age or above --> */
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    /* <!-- Information about insurance payment for Self and Family/ Senior Citizen--> */
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Like SeniorCitizenFlag, this has no ShouldSerialize guard, so a null flag is
                    /// written as null under default settings.
                    /// </summary>
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    /* <!-- Information about insurance payment for Parents --> */
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    /* <!-- Information about insurance payment for Parents/ Senior Citizen--> */
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }

                    /// <summary>
                    /// The four insurance detail classes have the same shape and share
                    /// Sch80DInsDtlsJson rows. Their holding properties are dropped when null. A
                    /// null Sch80DInsDtls list inside a present block is still written as null, and
                    /// TotalPayments is not summed from the rows.
                    /// </summary>
                    public class Sec80DSelfFamHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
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
                    /// One policy row: InsurerName and PolicyNo as free strings and HealthInsAmt as
                    /// a long.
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
            /// Uses the same row-plus-totals layout as the 80G donee lists, without ArnNbr or a
            /// category split. The row list is omitted when null, and the four totals are values
            /// independent of the rows.
            /// </summary>
            public class Schedule80RAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }

                public long TotalDonationAmtCash80RA { get; set; }


                public long TotalDonationAmtOtherMode80RA { get; set; }


                public long TotalDonationsUs80RA { get; set; }


                public long TotalEligibleDonationAmt80RA { get; set; }

                public class DonationDtlsRsrchAssctnJson
                {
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
            /// Like Schedule80RAJson, but each row also carries RelevantClauseUndrDedClaimed as a
            /// plain string.
            /// </summary>
            public class Schedule80GGAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                public long TotalDonationAmtCash80GGA { get; set; }


                public long TotalDonationAmtOtherMode80GGA { get; set; }


                public long TotalDonationsUs80GGA { get; set; }


                public long TotalEligibleDonationAmt80GGA { get; set; }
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
            /// Rows here carry no donee name or PAN. DonationDate, TransactionRefNum and IFSCCode
            /// are strings stored as given, with no parsing or format check in this class.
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
                    public string DonationDate { get; set; }

                    public long DonationAmtCash { get; set; }

                    public long DonationAmtOtherMode { get; set; }

                    public string TransactionRefNum { get; set; }

                    public string IFSCCode { get; set; }

                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }
                }

            }
            /// <summary>
            /// Each row pairs Amount with IdentificationNo. TotalAmt is set separately and is not
            /// summed from Schedule80CDtls.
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
            /// The NullValueHandling attribute applies only to NatureOfDisability. A null
            /// NatureOfDisability is therefore omitted, but an empty one is written, and a null
            /// TypeOfDisability is written as null. The seven optional strings below use
            /// ShouldSerialize methods instead, which omit both null and empty values.
            /// </summary>
            public class Schedule80DDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public string TypeOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                /// <summary>
                /// Newtonsoft calls each ShouldSerialize method before writing its matching
                /// property, and a false result removes that key. When DependentType, DependentPan
                /// and DependentAadhaar are all null or empty, none of the three keys appears in
                /// the output.
                /// </summary>
                public bool ShouldSerializeDependentType()
                {
                    if (String.IsNullOrEmpty(DependentType)) return false;
                    else return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (String.IsNullOrEmpty(DependentPan)) return false;
                    else return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (String.IsNullOrEmpty(DependentAadhaar)) return false;
                    else return true;
                }
                /// <summary>
                /// Because the date is kept as a string, the serializer writes it exactly as the
                /// caller formatted it; no date parsing happens here.
                /// </summary>
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (String.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (String.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (String.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
                public string FormAckNum11A { get; set; }
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (String.IsNullOrEmpty(FormAckNum11A)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// Follows the same pattern as Schedule80DDJson without the three Dependent fields. The
            /// attribute covers NatureOfDisability alone, and the four form and UDID strings drop
            /// out when null or empty.
            /// </summary>
            public class Schedule80UJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public string TypeOfDisability { get; set; }
                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (String.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (String.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (String.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
                public string FormAckNum11A { get; set; }
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (String.IsNullOrEmpty(FormAckNum11A)) return false;
                    else return true;
                }
            }
            /// <summary>
            /// Loan schedule whose row layout recurs in the 80EE, 80EEA and 80EEB classes below.
            /// The row list is omitted when null, and TotalInterest80E is not summed from
            /// Interest80E in the rows.
            /// </summary>
            public class Schedule80EJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }

                public long TotalInterest80E { get; set; }

                public class Schedule80EDtlsJson
                {
                    public string LoanTknFrom { get; set; }

                    public string BankOrInstnName { get; set; }

                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Only DateofLoan has this guard. LoanTknFrom, BankOrInstnName and
                    /// LoanAccNoOfBankOrInstnRefNo are written even when null or empty.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (String.IsNullOrEmpty(DateofLoan)) return false;
                        else return true;
                    }
                    public long TotalLoanAmt { get; set; }

                    public long LoanOutstndngAmt { get; set; }

                    public long Interest80E { get; set; }
                }

            }
            /// <summary>
            /// Identical in shape to Schedule80EJson, with the interest field and the total
            /// renamed.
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
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (String.IsNullOrEmpty(DateofLoan)) return false;
                        else return true;
                    }
                    public long TotalLoanAmt { get; set; }

                    public long LoanOutstndngAmt { get; set; }

                    public long Interest80EE { get; set; }
                }

            }
            public class Schedule80EEAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }

                /// <summary>
                /// A single value for the whole schedule rather than one per loan row, and like the
                /// total it is written as 0 when unset.
                /// </summary>
                public long PropStmpDtyVal { get; set; }

                public long TotalInterest80EEA { get; set; }

                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }

                    public string BankOrInstnName { get; set; }

                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (String.IsNullOrEmpty(DateofLoan)) return false;
                        else return true;
                    }
                    public long TotalLoanAmt { get; set; }

                    public long LoanOutstndngAmt { get; set; }

                    public long Interest80EEA { get; set; }
                }

            }
            /// <summary>
            /// Repeats the same row layout, with VehicleRegNo added to each row.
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
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (String.IsNullOrEmpty(DateofLoan)) return false;
                        else return true;
                    }
                    public long TotalLoanAmt { get; set; }

                    public long LoanOutstndngAmt { get; set; }

                    /// <summary>
                    /// Has no ShouldSerialize guard, so a null or empty value is still written.
                    /// </summary>
                    public string VehicleRegNo { get; set; }

                    public long Interest80EEB { get; set; }
                }

            }

            /// <summary>
            /// Holds one section code, one DeductUs80_IA_4_iv block and a total. Only the inner
            /// list of amount rows is dropped when null, and TotSchedule80_IA is not computed from
            /// that list here.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }

                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }

                public long TotSchedule80_IA { get; set; }

                public class DeductUs80_IA_4_ivJson
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// Of the three blocks, only DeductFruitVegUs80_IB_11A_Und is omitted when null.
                /// DeductMinOilUs80_IB_9_Und and DeductHousUs80_IB_10_Und are written as null under
                /// default serializer settings.
                /// </summary>
                public string Sch80SectionCode { get; set; }

                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }

                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
            }
        }
    }
}
