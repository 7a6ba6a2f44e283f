using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21
{
    /// <summary>
    /// Root Class of ITR7_24Main Json.
    /// </summary>
    public partial class ITR7_24MainJson
    {
        /// <summary>
        /// ITR7 Form details
        /// </summary>
        public partial class ITR7Json
        {
            /// <summary>
            /// Schedule PART A - BS
            /// </summary>
            public partial class PARTA_BSJson
            {
                /// <summary>
                /// Loans and Advances
                /// </summary>
                public partial class CurrentAssetsLoanAdvJson
                {
                    /// <summary>
                    /// Current Assets
                    /// </summary>
                    public class CurrentAssetsJson
                    {
                        /// <summary>
                        /// Inventory
                        /// </summary>
                        public long Inventory { get; set; }
                        /// <summary>
                        /// Sundry debtors - Over Six Months
                        /// </summary>
                        public long SundryDebtor { get; set; }
                        /// <summary>
                        /// Cash and Bank Balances
                        /// </summary>
                        public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }

                        /// <summary>
                        /// Separate nested type from the CashNCashEquivalentsJson under
                        /// ApplicationOfFundsJson. The JSON shape is the same, but C# treats them
                        /// as unrelated types, so one cannot be assigned to the other. All four
                        /// totals are long, so they are always written, and an unset value goes out
                        /// as 0 rather than being left out.
                        /// </summary>
                        public class CashNCashEquivalentsJson
                        {
                            /// <summary>
                            /// Balances with Scheduled Banks
                            /// </summary>
                            public long BalWithBanks { get; set; }
                            /// <summary>
                            /// Cash-in-hand (including Imprest)
                            /// </summary>
                            public long CashInHand { get; set; }
                            /// <summary>
                            /// Others
                            /// </summary>
                            public long Others { get; set; }
                            /// <summary>
                            /// Total (To be carried to B)
                            /// </summary>
                            public long TotCashNCashEquivalents { get; set; }
                        }

                        /// <summary>
                        /// Other Current Assets
                        /// </summary>
                        public long OtherCurrAssets { get; set; }
                        /// <summary>
                        /// Total (To be carried to D)
                        /// </summary>
                        public long TotCurrAssets { get; set; }
                    }
                }

                /// <summary>
                /// Application Of Funds
                /// </summary>
                public class ApplicationOfFundsJson
                {
                    /// <summary>
                    /// Fixed Asset
                    /// </summary>
                    public class FixedAssetJson
                    {
                        /// <summary>
                        /// Gross Block
                        /// </summary>
                        public long GrossBlock { get; set; }
                        /// <summary>
                        /// Less: Depreciation
                        /// </summary>
                        public long Depreciation { get; set; }
                        /// <summary>
                        /// Net Block
                        /// </summary>
                        public long NetBlock { get; set; }
                    }

                    /// <summary>
                    /// Current Assets, Loans and Advances
                    /// </summary>
                    public class CurrentAssetsLoanAdvJson
                    {
                        /// <summary>
                        /// Current Assets
                        /// </summary>
                        public class CurrentAssetsJson
                        {
                            /// <summary>
                            /// Inventory
                            /// </summary>
                            public long Inventory { get; set; }
                            /// <summary>
                            /// Sundry debtors
                            /// </summary>
                            public long SundryDebtor { get; set; }
                            /// <summary>
                            /// Cash and Bank Balances
                            /// </summary>
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            /// <summary>
                            /// Other Current Assets
                            /// </summary>
                            public long OtherCurrAssets { get; set; }
                            /// <summary>
                            /// Total Current Assets
                            /// </summary>
                            public long TotCurrAssets { get; set; }

                            /// <summary>
                            /// Cash and Bank Balances
                            /// </summary>
                            public class CashNCashEquivalentsJson
                            {
                                /// <summary>
                                /// Balances with Scheduled Banks
                                /// </summary>
                                public long BalWithBanks { get; set; }
                                /// <summary>
                                /// Cash-in-hand (including Imprest)
                                /// </summary>
                                public long CashInHand { get; set; }
                                /// <summary>
                                /// Others
                                /// </summary>
                                public long Others { get; set; }
                                /// <summary>
                                /// Total Cash and Bank Balances
                                /// </summary>
                                public long TotCashNCashEquivalents { get; set; }
                            }
                        }

                        /// <summary>
                        /// Current Liabilities and Provisions
                        /// </summary>
                        public class CurrLiabilitiesProviosionsJson
                        {
                            /// <summary>
                            /// Current Liabilities
                            /// </summary>
                            public class CurrLiabilityJson
                            {
                                /// <summary>
                                /// Sundry Creditors
                                /// </summary>
                                public long SundryCreditor { get; set; }
                                /// <summary>
                                /// Other Payables
                                /// </summary>
                                public long OtherPayable { get; set; }
                                /// <summary>
                                /// Total Current Liabilities
                                /// </summary>
                                public long TotalCurrLiabilitiesProviosions { get; set; }
                            }

                            /// <summary>
                            /// Current Liabilities
                            /// </summary>
                            public CurrLiabilityJson CurrLiability { get; set; }
                            /// <summary>
                            /// Provisions
                            /// </summary>
                            public long Provisions { get; set; }
                            /// <summary>
                            /// Total Current Liabilities and Provisions
                            /// </summary>
                            public long TotCurrLiabilitiesandprovisions { get; set; }
                        }

                        /// <summary>
                        /// Current Assets
                        /// </summary>
                        public CurrentAssetsJson CurrentAssets { get; set; }
                        /// <summary>
                        /// Loans and Advances
                        /// </summary>
                        public long LoansandAdvances { get; set; }
                        /// <summary>
                        /// Total
                        /// </summary>
                        public long Total { get; set; }
                        /// <summary>
                        /// Current Liabilities and Provisions
                        /// </summary>
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                        /// <summary>
                        /// Net Current Assets
                        /// </summary>
                        public long NetCurrAssets { get; set; }
                    }

                    /// <summary>
                    /// Fixed Asset
                    /// </summary>
                    public FixedAssetJson FixedAsset { get; set; }
                    /// <summary>
                    /// Investements
                    /// </summary>
                    public long Investements { get; set; }
                    /// <summary>
                    /// Current Assets,Loans and Advances
                    /// </summary>
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv {get;set;}
                    /// <summary>
                    /// Accumulated balance of any Other Reserves(Not for USE specified in Section 11 as on first day of Previous Year)
                    /// </summary>
                    public long AccBalAnyOthRes { get; set; }
                    /// <summary>
                    /// Total
                    /// </summary>
                    public long TotalApplicationOfFunds { get; set; }
                    /// <summary>
                    /// Out of 5 investment modes under clause 11 5 Share of a Joint Stock Company, where University's Name appears in Register
                    /// </summary>
                    public long OutOf5InvModesUS11_5 { get; set; }
                    /// <summary>
                    /// Out of 5 investment modes under clause 11 5 Securities, Unit, Saving Certificate, Deposit, Other assets in Normal range
                    /// </summary>
                    public long OutOf5InvModesOthUS11_5 { get; set; }
                }

                /// <summary>
                /// Sources Of Fund
                /// </summary>
                public class SourcesOfFundJson
                {
                    /// <summary>
                    /// Own Fund
                    /// </summary>
                    public class OwnFundJson
                    {
                        /// <summary>
                        /// Corpus u/s 80G
                        /// </summary>
                        public long Corpus80G { get; set; }
                        /// <summary>
                        /// Other Corpus
                        /// </summary>
                        public long OtherCorpus { get; set; }
                        /// <summary>
                        /// Accumulated income (u/s 10(23C)(iv)/(v)/(vi))
                        /// </summary>
                        public long AccumulatedInc { get; set; }
                        /// <summary>
                        /// Accumulated income (u/s 10(23C)(iiiab)/(iiiad) for technical universities referred to in clause (b) of dummy-norm
                        /// </summary>
                        public long AccumulatedIncUS10_11 { get; set; }
                        /// <summary>
                        /// Any balance of deemed income of the previous year
                        /// </summary>
                        public long BalDeemedInc { get; set; }

                        /// <summary>
                        /// Other Reserves
                        /// </summary>
                        public class OtherReserveAmountJson
                        {
                            /// <summary>
                            /// Nature
                            /// </summary>
                            public string Nature { get; set; }
                            /// <summary>
                            /// Amount
                            /// </summary>
                            public long Amount { get; set; }
                        }

                        /// <summary>
                        /// Other reserve amount array
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<OtherReserveAmountJson> OtherReserve { get; set; }
                        /// <summary>
                        /// Other reserve total 
                        /// </summary>
                        public long TotalOtherReserve { get; set; }
                        /// <summary>
                        /// Total Fund
                        /// </summary>
                        public long TotalFund { get; set; }
                    }

                    /// <summary>
                    /// Long/Term Borrowings
                    /// </summary>
                    public class LongTermBorrowingsJson
                    {
                        /// <summary>
                        /// Secured Loan
                        /// </summary>
                        public long SecuredLoan { get; set; }
                        /// <summary>
                        /// Unsecured Loan
                        /// </summary>
                        public long UnSecuredLoan { get; set; }
                        /// <summary>
                        /// Total
                        /// </summary>
                        public long TotalLoanFund { get; set; }
                    }

                    /// <summary>
                    /// OWN FUND
                    /// </summary>
                    public OwnFundJson OwnFund { get; set; }
                    /// <summary>
                    /// Loans
                    /// </summary>
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }
                    /// <summary>
                    /// Advances
                    /// </summary>
                    public long Advances { get; set; }
                    /// <summary>
                    /// Total
                    /// </summary>
                    public long TotSourceFund { get; set; }
                }
            }

            /// <summary>
            /// SCHEDULE Reconciliation
            /// </summary>
            public class ITRScheduleRJson
            {
                /// <summary>
                /// Reconcilliation Elmnt Json
                /// </summary>
                public class ReconcilliationElmntJson
                {
                    /// <summary>
                    /// Corpus out of contributions not Exceeding 2/3 of 80G(2B)
                    /// </summary>
                    public long CorpOutOf80G2b { get; set; }
                    /// <summary>
                    /// Other corpus received
                    /// </summary>
                    public long OthCorpReceived { get; set; }
                    /// <summary>
                    /// Corpus Other than above
                    /// </summary>
                    public long CorpOthThan { get; set; }
                }

                /// <summary>
                /// Closing Balance as on 31st March as per Schedule R
                /// </summary>
                public ReconcilliationElmntJson ClosngBalSchJ { get; set; }

                /// <summary>
                /// Reasons
                /// </summary>
                public class ReasonsOfDiffJson
                {
                    /// <summary>
                    /// Total (Closing X-Y)
                    /// </summary>
                    public ReconcilliationElmnt2Json TotalReasonsOfDiff { get; set; }
                    /// <summary>
                    /// Purchase of Fixed Asset
                    /// </summary>
                    public ReconcilliationElmnt2Json PurchFixedAsset { get; set; }
                    /// <summary>
                    /// Less: Depreciation charged
                    /// </summary>
                    public ReconcilliationElmnt2Json Depreciation { get; set; }
                    /// <summary>
                    /// Any other reason (please specify)
                    /// </summary>
                    public ReconcilliationElmnt2Json AnyOthReason { get; set; }
                }

                /// <summary>
                /// Reconcilliation ElmntJson2
                /// </summary>
                public class ReconcilliationElmnt2Json
                {
                    /// <summary>
                    /// Corpus out of contributions not Exceeding 2/3 of 80G(2B)
                    /// </summary>
                    public long CorpOutOf80G2b { get; set; }
                    /// <summary>
                    /// Other corpus received
                    /// </summary>
                    public long OthCorpReceived { get; set; }
                    /// <summary>
                    /// Corpus Other than above
                    /// </summary>
                    public long CorpOthThan { get; set; }
                }

                /// <summary>
                /// Reconcilliation ElmntJson3
                /// </summary>
                public class ReconcilliationElmnt3Json
                {
                    /// <summary>
                    /// Corpus out of contributions not Exceeding 2/3 of 80G(2B)
                    /// </summary>
                    public long CorpOutOf80G2b { get; set; }
                    /// <summary>
                    /// Other corpus received
                    /// </summary>
                    public long OthCorpReceived { get; set; }
                    /// <summary>
                    /// Corpus Other than above
                    /// </summary>
                    public long CorpOthThan { get; set; }
                }

                /// <summary>
                /// Reasons
                /// </summary>
                public ReasonsOfDiffJson ReasonsOfDiff { get; set; }
                /// <summary>
                /// Closing Balance as per Balance Sheet
                /// </summary>
                public ReconcilliationElmnt3Json ClosngBalBalSheet { get; set; }
            }

            /// <summary>
            /// Schedule VDA
            /// </summary>
            public class ScheduleVDAJson
            {
                /// <summary>
                /// One row of the virtual digital asset table. Both dates are plain strings and are
                /// written exactly as set, with no parsing or formatting here. The three amounts
                /// are long and always emitted, so a row with unset amounts still carries zeros.
                /// The whole list is dropped only when it is null; an empty list is written as [].
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Date of Acquisition
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    /// <summary>
                    /// Date of Transfer
                    /// </summary>
                    public string DateofTransfer { get; set; }
                    /// <summary>
                    /// Under Head Income is to be taxed as
                    /// </summary>
                    public string HeadUndIncTaxed { get; set; }
                    /// <summary>
                    /// Cost of acquisition
                    /// </summary>
                    public long AcquisitionCost { get; set; }
                    /// <summary>
                    /// Consideration received/accruing as a result of transfer
                    /// </summary>
                    public long ConsidReceived { get; set; }
                    /// <summary>
                    /// Income from the transfer of VDA to be considered for Tax
                    /// </summary>
                    public long IncomeFromVDA { get; set; }
                }

                /// <summary>
                /// Virtual Digital Asset Details, array
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                /// <summary>
                /// Total Income from Business
                /// </summary>
                public long TotIncBusiness { get; set; }
                /// <summary>
                /// Total Income from Capital Gains
                /// </summary>
                public long TotIncCapGain { get; set; }
            }

            /// <summary>
            /// SCHEDULE LA
            /// </summary>
            public class ScheduleLAJson
            {
                /// <summary>
                /// Audit Details
                /// </summary>
                public class AuditDetailsSchLAJson
                {
                    /// <summary>
                    /// Date of the audit report from the auditor
                    /// </summary>
                    public string DateOfAudit { get; set; }
                    /// <summary>
                    /// Signed by Auditor
                    /// </summary>
                    public string AuditorName { get; set; }
                    /// <summary>
                    /// Membership Number
                    /// </summary>
                    public string AuditorMemNo { get; set; }
                    /// <summary>
                    /// Name of the entitys Audit Firm
                    /// </summary>
                    public string AudFrmName { get; set; }
                    /// <summary>
                    /// Registration Number
                    /// </summary>
                    public string AudFrmRegNo { get; set; }
                    /// <summary>
                    /// PAN of Partner
                    /// </summary>
                    public string AudFrmPAN { get; set; }
                    /// <summary>
                    /// Aadhaar of Partner
                    /// </summary>
                    public string AudFrmAadhaar { get; set; }
                    /// <summary>
                    /// Audit Report Date
                    /// </summary>
                    public string AuditDate { get; set; }
                }

                /// <summary>
                /// Audit Details - SchLA
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }
                /// <summary>
                /// Whether it is registered u/s 12A/12AA/12AB or deemed to be registered u/s 12A/12AA/12AB
                /// </summary>
                public string RegisterUS29A { get; set; }

                /// <summary>
                ///   Whether it is registered u/s 12A/12AA/12AB or deemed to be registered u/s 12A/12AA/12AB
                ///  </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    // Newtonsoft.Json calls ShouldSerializeRegisterUS29A by name before writing
                    // RegisterUS29A. Both null and "" return false, so the key is left out of the
                    // JSON rather than written as null or an empty string. Renaming the property
                    // without renaming this method turns the check off.
                    if (string.IsNullOrEmpty(RegisterUS29A))
                        return false;
                    // A whitespace-only value is not empty and still passes, so it is written as
                    // is.
                    return true;
                }
                /// <summary>
                /// Registration Number If Registered / Deemed To Be Registered
                /// </summary>
                public string RegisterNum { get; set; }

                /// <summary>
                ///   Registration Number If Registered / Deemed To Be Registered 
                ///  </summary>
                public bool ShouldSerializeRegisterNum()
                {
                    // The same omission rule as RegisterUS29A, applied to RegisterNum. A null or
                    // empty number means the key is absent from the output, not blank.
                    if (string.IsNullOrEmpty(RegisterNum))
                        return false;
                    // Any non-empty text, including spaces, is serialised.
                    return true;
                }
                /// <summary>
                /// Date Of Registration
                /// </summary>
                public string DateRegisterUS29A { get; set; }

                /// <summary>
                ///   Date Of Registration
                ///  </summary>
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    // DateRegisterUS29A is a string, so this check is the only place an unset date
                    // is kept out of the JSON. A null or empty value omits the key, and no date
                    // format is checked.
                    if (string.IsNullOrEmpty(DateRegisterUS29A))
                        return false;
                    // A non-empty date string is written exactly as stored.
                    return true;
                }
                /// <summary>
                /// Whether Recognized By Designated Authority
                /// </summary>
                public string RecognizedByECI { get; set; }

                /// <summary>
                ///   Whether Recognized By Designated Authority 
                ///  </summary>
                public bool ShouldSerializeRecognizedByECI()
                {
                    // RecognizedByECI is left out when it is null or empty. Any other value,
                    // including spaces, is written.
                    if (string.IsNullOrEmpty(RecognizedByECI))
                        return false;
                    // Reached only when RecognizedByECI has at least one character.
                    return true;
                }
                /// <summary>
                /// Date Of Recognition
                /// </summary>
                public string DateOfRecognition { get; set; }

                /// <summary>
                ///   Date Of Recognition
                ///  </summary>
                public bool ShouldSerializeDateOfRecognition()
                {
                    // DateOfRecognition follows the same rule: a null or empty string drops the
                    // key instead of sending an empty date.
                    if (string.IsNullOrEmpty(DateOfRecognition))
                        return false;
                    // A non-empty value is emitted without any format check.
                    return true;
                }
                /// <summary>
                /// Whether Books Of Account Maintained
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
                /// <summary>
                /// Accounts Audited
                /// </summary>
                public string AccountsAudited { get; set; }

                /// <summary>
                ///   Accounts Audited 
                ///  </summary>
                public bool ShouldSerializeAccountsAudited()
                {
                    // AccountsAudited in this schedule is conditional. By contrast,
                    // BooksOfAccMaintained and VoluntaryContribution here have no ShouldSerialize
                    // method, so they are written even when null. The method name must match the
                    // property name exactly for Newtonsoft.Json to find it.
                    if (string.IsNullOrEmpty(AccountsAudited))
                        return false;
                    // Only a non-empty AccountsAudited reaches the output.
                    return true;
                }
                /// <summary>
                /// Whether Report Has Been Furnished
                /// </summary>
                public string ReportUs29 { get; set; }

                /// <summary>
                ///   Whether Report Has Been Furnished 
                ///  </summary>
                public bool ShouldSerializeReportUs29()
                {
                    // ReportUs29 is omitted when it is null or empty, so a missing answer produces
                    // no key at all.
                    if (string.IsNullOrEmpty(ReportUs29))
                        return false;
                    // A non-empty ReportUs29 is written unchanged.
                    return true;
                }
                /// <summary>
                /// Date Of Furnishing
                /// </summary>
                public string SubmissionDate { get; set; }

                /// <summary>
                ///   Date Of Furnishing 
                ///  </summary>
                public bool ShouldSerializeSubmissionDate()
                {
                    // SubmissionDate is dropped when it is null or empty, which keeps an empty
                    // date string out of the filing.
                    if (string.IsNullOrEmpty(SubmissionDate))
                        return false;
                    // Any non-empty SubmissionDate text is serialised as given.
                    return true;
                }
                /// <summary>
                /// Whether Voluntary Contribution Was Received During The Year
                /// </summary>
                public string VoluntaryContribution { get; set; }
                /// <summary>
                /// Whether Voluntary Contribution Was Received By Electoral Bonds During The Year
                /// </summary>
                public string VoluntaryContributionElecBond { get; set; }

                /// <summary>
                ///   Whether Voluntary Contribution Was Received By Electoral Bonds During The Year 
                ///  </summary>
                public bool ShouldSerializeVoluntaryContributionElecBond()
                {
                    // VoluntaryContributionElecBond is conditional, but VoluntaryContribution just
                    // above has no such method and is always written, as null if unset.
                    if (string.IsNullOrEmpty(VoluntaryContributionElecBond))
                        return false;
                    // Reached only for a value of one or more characters.
                    return true;
                }
                /// <summary>
                /// Whether Any Donation Exceeding-20,0000/- Made By Any Person Is Received By Electoral Bond During The Year
                /// </summary>
                public string DonExceElectoralBond { get; set; }

                /// <summary>
                ///   Whether Any Donation Exceeding-20,0000/- Made By Any Person Is Received By Electoral Bond During The Year 
                ///  </summary>
                public bool ShouldSerializeDonExceElectoralBond()
                {
                    // DonExceElectoralBond is left out when it is null or empty. The long
                    // aggregates that follow are always written, with 0 when unset.
                    if (string.IsNullOrEmpty(DonExceElectoralBond))
                        return false;
                    // A non-empty answer, including whitespace, is emitted.
                    return true;
                }
                /// <summary>
                /// Voluntary Contribution Received
                /// </summary>
                public long TotVCReceived { get; set; }
                /// <summary>
                /// Aggregate Amount Of The Voluntary Contribution Upto Rs. 20,000/- Received During The Year
                /// </summary>
                public long AggregateVCUpto20000 { get; set; }
                /// <summary>
                /// Aggregate Amount Of The Voluntary Contribution Exceeding Rs. 20,000/- (By Way Of Cash) Received During The Year
                /// </summary>
                public long AggregateVC2000Cash { get; set; }
                /// <summary>
                /// Aggregate Amount Of The Voluntary Contribution Exceeding Rs. 20,000/- (Otherthan Cash) Received During The Year
                /// </summary>
                public long AggregateVC2000OtherThanCash { get; set; }
                /// <summary>
                /// Aggregate Amount Of The Voluntary Contribution Exceeding Rs. 20,000/- Received By ELECTORAL BOND During The Year
                /// </summary>
                public long AggregateVCMoreThan20000 { get; set; }
            }

            /// <summary>
            /// SCHEDULE ET
            /// </summary>
            public class ScheduleETJson
            {
                /// <summary>
                /// Contribution Details
                /// </summary>
                public class VoluntaryContributionDtlsJson
                {
                    /// <summary>
                    /// Opening Balance
                    /// </summary>
                    public long OpeningBalance { get; set; }
                    /// <summary>
                    /// Voluntary Contribution received during the year
                    /// </summary>
                    public long VoluntaryContributionDuringYr { get; set; }
                    /// <summary>
                    /// TOTAL (13A(B)+14)
                    /// </summary>
                    public long TotalAfterVoluntaryContribution { get; set; }
                    /// <summary>
                    /// Amout Distributed to Political Parties
                    /// </summary>
                    public long AmtDistToPoliticalParties { get; set; }
                    /// <summary>
                    /// Amout Spent on Managing Affairs of Institution
                    /// </summary>
                    public long AmtSpentOnManagingAffairs { get; set; }
                    /// <summary>
                    /// Total (15b+15c)
                    /// </summary>
                    public long Total { get; set; }
                    /// <summary>
                    /// Amount not exempt due to Any reason mentioned u/s 13B (refer to P-2 of notes to SCHEDULE ET)
                    /// </summary>
                    public long TotAmtExeUndSec13B { get; set; }
                    /// <summary>
                    /// Closing Balance
                    /// </summary>
                    public long ClosingBalance { get; set; }
                }

                /// <summary>
                /// Contribution Details
                /// </summary>
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }
                /// <summary>
                /// Whether your books of account, documents and transactions are maintained in such manner that all the payments made by or on behalf of the contributors can be specifically identified with PAN number of the contributors
                /// </summary>
                public string RecordsMaintainedWithPAN { get; set; }
                /// <summary>
                /// Whether your accounts have been audited under any law for the time being in force
                /// </summary>
                public string AccountsAudited { get; set; }
                /// <summary>
                /// Whether an accountant report required to be submitted by "every person which furnishes return"
                /// </summary>
                public string ReportAsPerRule17CA { get; set; }
                /// <summary>
                /// Audit Date
                /// </summary>
                public string AuditReportDate { get; set; }

                /// <summary>
                ///   Audit Date 
                ///  </summary>
                public bool ShouldSerializeAuditReportDate()
                {
                    // Only AuditReportDate in this schedule has an omission rule. The other string
                    // answers here are written as null when unset, so an audit date left unset
                    // disappears while the other fields do not.
                    if (string.IsNullOrEmpty(AuditReportDate))
                        return false;
                    // A non-empty date string is written without any format check.
                    return true;
                }
                /// <summary>
                /// Whether a voluntary contribution was received by any mode other than Electoral Bond
                /// </summary>
                public string VoluntaryContribution { get; set; }
                /// <summary>
                /// Whether a voluntary contribution was received by Electoral Bond
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
            }

            /// <summary>
            /// SCHEDULE VC
            /// </summary>
            public class ScheduleVCJson
            {
                /// <summary>
                /// Details of the voluntary contribution received from the person in India
                /// </summary>
                public class LocalJson
                {
                    /// <summary>
                    /// CORPUS FUND DONATIONS
                    /// </summary>
                    public long CorpusFundDonation { get; set; }
                    /// <summary>
                    /// US 80G(2b)
                    /// </summary>
                    public long CorpusFundDonationUS80G2b { get; set; }
                    /// <summary>
                    /// Other than US 80G(2b)
                    /// </summary>
                    public long CorpusFundDonationOther80G2b { get; set; }
                    /// <summary>
                    /// Grants received from Govt./Local Authorities/ Institution for specific purposes
                    /// </summary>
                    public long GrantsReceivedFormGovt { get; set; }
                    /// <summary>
                    /// Grants received from Companies in furtherance of CSR for specific purposes
                    /// </summary>
                    public long GrantsReceivedFromCompanie { get; set; }
                    /// <summary>
                    /// Other specific Grants (e.g. Subsidy, loan from Govt. etc.)
                    /// </summary>
                    public long OtherSpecificGrants { get; set; }
                    /// <summary>
                    /// Other Donations/Receipts
                    /// </summary>
                    public long OtherDonation { get; set; }
                    /// <summary>
                    /// TOTAL
                    /// </summary>
                    public long TotalOtherThanCorpusFund { get; set; }
                    /// <summary>
                    /// Total Voluntary Contribution in the nature of (8032 + 8048)
                    /// </summary>
                    public long VoluntaryContribution { get; set; }
                }

                /// <summary>
                /// Details of the voluntary contribution received from the person in India
                /// </summary>
                public LocalJson Local { get; set; }

                /// <summary>
                /// Details of the voluntary contribution received from the person outside India under FCRA, 2010
                /// </summary>
                public class ForeignJson
                {
                    /// <summary>
                    /// CORPUS FUND DONATIONS
                    /// </summary>
                    public long CorpusFundDonation { get; set; }
                    /// <summary>
                    /// US 80G(2b)
                    /// </summary>
                    public long CorpusFundDonationUS80G2b { get; set; }
                    /// <summary>
                    /// Otherthan US 80G(2b)
                    /// </summary>
                    public long CorpusFundDonationOther80G2b { get; set; }
                    /// <summary>
                    /// Other Donation/ Receipts
                    /// </summary>
                    public long OtherThanCorpusFund { get; set; }
                    /// <summary>
                    /// TOTAL (8070+8077)
                    /// </summary>
                    public long ForeignContribution { get; set; }
                    /// <summary>
                    /// Purpose/object for which the Voluntary Contribution has been received originally
                    /// </summary>
                    public string PurposeOfContribution { get; set; }

                    /// <summary>
                    ///   Purpose/object for which the Voluntary Contribution has been received originally 
                    ///  </summary>
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        // PurposeOfContribution is omitted when it is null or empty. The long
                        // amounts in ForeignJson are always written, so a foreign block with no
                        // data still sends zeros.
                        if (string.IsNullOrEmpty(PurposeOfContribution))
                            return false;
                        // Any text of one or more characters, spaces included, is serialised.
                        return true;
                    }
                }

                /// <summary>
                /// Details of the voluntary contribution received from the person outside India under FCRA, 2010
                /// </summary>
                public ForeignJson Foreign { get; set; }

                /// <summary>
                /// Details of the voluntary contribution received in form of anonymous donations
                /// </summary>
                public class AnonymousDonationsJson
                {
                    /// <summary>
                    /// Aggregate of Anonymous donations upto 5% of total donation received (or Rs. 1,00,000/-, whichever is higher)
                    /// </summary>
                    public long AggregateAnonymousDonations { get; set; }
                    /// <summary>
                    /// Total Donations Received (8130 + 8179 + 8188 + 8197)
                    /// </summary>
                    public long TotalDonationsReceived { get; set; }
                    /// <summary>
                    /// Anonymous Donations on which tax is payable under Section 115BBC
                    /// </summary>
                    public long AnonymousDonations115BBC { get; set; }
                    /// <summary>
                    /// Anonymous Donations exempt under Section 115BBC
                    /// </summary>
                    public long AnonymousDonationsOthr115BBC { get; set; }
                }

                /// <summary>
                /// Details of the voluntary contribution received in form of anonymous donations
                /// </summary>
                public AnonymousDonationsJson AnonymousDonations { get; set; }
                /// <summary>
                /// Total Contribution including Anonymous donation
                /// </summary>
                public long TotalContribution { get; set; }
            }

            /// <summary>
            /// SCHEDULE AI
            /// </summary>
            public class ScheduleAIJson
            {
                /// <summary>
                /// Other Income Details
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// Drop Down
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        /// <summary>
                        /// Nature of Income
                        /// </summary>
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Other Income Amount
                        /// </summary>
                        public long OthAmount { get; set; }
                    }

                    /// <summary>
                    /// Drop Down details, array
                    /// </summary>
                    public System.Collections.Generic.List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }

                /// <summary>
                /// Receipts from Main Object
                /// </summary>
                public long RecptMainObj { get; set; }
                /// <summary>
                /// Income from Incidental Activities to main Object
                /// </summary>
                public long RecptsIncidentalObj { get; set; }
                /// <summary>
                /// Rent(i) Income of rents from properties vested in the institution as property held under trust
                /// </summary>
                public long Rent { get; set; }
                /// <summary>
                /// Commission
                /// </summary>
                public long Commission { get; set; }
                /// <summary>
                /// Dividend Income exempt u/s 10(34) or 10(34A) [Net (+/-) of Expenditure, if any, allowable as deduction](Enter in Column 6 only net dividend income)
                /// </summary>
                public long DividendIncome { get; set; }
                /// <summary>
                /// Interest Income [Net (+/-) of Expenditure, if any, allowable as deduction] (Enter in column 6 only the Net fund)
                /// </summary>
                public long InterestIncome { get; set; }
                /// <summary>
                /// Agriculture Income (Enter in Column 5 only the Net income)
                /// </summary>
                public long AgricultureIncome { get; set; }
                /// <summary>
                /// Net consideration on transfer of capital assets
                /// </summary>
                public long NetConsdrnTrnsfrCapAsst { get; set; }
                /// <summary>
                /// Other Income Details
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// Pass through Income
                /// </summary>
                public long PassThroughIncome { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long TotalofOtherIncomes { get; set; }
                /// <summary>
                /// Total
                /// </summary>
                public long TotalofAggregateIncomes { get; set; }
            }


            /// <summary>
            /// Schedule - A
            /// </summary>
            public class ScheduleAJson
            {
                /// <summary>
                /// (1) Amounts applied towards objects of the Trust or institution
                /// </summary>
                public class AppTowExpTrstInstJson
                {
                    /// <summary>
                    /// (i)
                    /// Other than corpus fund (including any VOLUNTARY CONTRIBUTION)
                    /// </summary>
                    public CapRevTotJson OtherThanCorpus { get; set; }
                    /// <summary>
                    /// (ia)
                    /// Application of VOLUNTARY CONTRIBUTION to Accumulated income permissible under section 11(2)
                    /// </summary>
                    public CapRevTotJson OtherThanCorpus85 { get; set; }
                    /// <summary>
                    /// (ii) Religious
                    /// </summary>
                    public CapRevTotJson Religious { get; set; }
                    /// <summary>
                    /// (iii) Charity and Relief of Poor
                    /// </summary>
                    public CapRevTotJson ReliefOfPoor { get; set; }
                    /// <summary>
                    /// (iv) Advancement of any other object of general public utility
                    /// </summary>
                    public CapRevTotJson Educational { get; set; }
                    /// <summary>
                    /// (iv-a) Setting up and running of any Yoga Institute
                    /// </summary>
                    public CapRevTotJson Yoga { get; set; }
                    /// <summary>
                    /// (iv-b) Setting up and running of any Medical relief institution
                    /// </summary>
                    public CapRevTotJson MedicalRelief { get; set; }
                    /// <summary>
                    /// (iv-c) Preservation of environment (including watershed, forest and wildlife)
                    /// </summary>
                    public CapRevTotJson PreservationOfEnvrmnt { get; set; }
                    /// <summary>
                    /// (iv-d) Preservation of monuments or places or objects of artistic  or historic interest
                    /// </summary>
                    public CapRevTotJson PreservationOfMonumentsEtc { get; set; }
                    /// <summary>
                    /// (iv-e) Advancement of any other object of general public utility
                    /// </summary>
                    public CapRevTotJson GeneralPublicUtility { get; set; }
                    /// <summary>
                    /// (v) applied for the purpose not specified above(Please specify the object for which the amounts are
                    /// applied)
                    /// </summary>
                    public CapRevTotJson AppCantBeSpecIdentAbov { get; set; }
                    /// <summary>
                    /// (vi) For acquisition of a new asset u/s 11(1A)
                    /// </summary>
                    public CapRevTotJson CostNewAssetUs11_1A { get; set; }
                    /// <summary>
                    /// Total
                    /// </summary>
                    public CapRevTot2Json TotalA1toA11 { get; set; }
                }

                /// <summary>
                /// (2) Expenditure not allowable as per Application clause 
                /// </summary>
                public class ExpNotAllowedApplicationJson
                {
                    /// <summary>
                    /// Total Expenditure not allowable as per Application clause
                    /// </summary>
                    public CapRevTot2Json TotExpNotAllowedApplication { get; set; }
                    /// <summary>
                    /// (i) To 80G  donation forming part of corpus fund
                    /// </summary>
                    public CapRevTotJson DonFormingPartCorpusFund { get; set; }
                    /// <summary>
                    /// (ii) To other than 80G donation forming part of corpus fund
                    /// </summary>
                    public CapRevTotJson DonationTowardsOtherThanCorpus { get; set; }
                    /// <summary>
                    /// (iii) To 80G Donation not for the same object
                    /// </summary>
                    public CapRevTotJson DonationNotSameObject { get; set; }
                    /// <summary>
                    /// (iv) To other than 80G donation to other than other trust
                    /// </summary>
                    public CapRevTotJson DonationOtherThanTrust { get; set; }
                    /// <summary>
                    /// (v) Application of amounts outside India for which approval u/s 11(1)(c)  has been obtained
                    /// </summary>
                    public CapRevTotJson ApplctnOutIndiaApprvlObtnd { get; set; }
                    /// <summary>
                    /// (vi) Application of amounts outside India for which approval u/s 11(1)(c)  has not been obtained
                    /// </summary>
                    public CapRevTotJson ApplctnOutIndiaApprvlNotObtnd { get; set; }
                    /// <summary>
                    /// (vii) amounts applied beyond the objects of the Trust
                    /// </summary>
                    public CapRevTotJson AppliedBeyondObject { get; set; }
                    /// <summary>
                    /// (viii) Any other disallowable expenditure (including any penalty or fine realized by a revenue
                    /// department or any other Government department)
                    /// </summary>
                    public CapRevTotJson AnyOthrDisallowableExpenditure { get; set; }
                }

                /// <summary>
                /// (3)  Source(s) of Revenue or Capital Nature towards expenditure on payment made(1 to 2) from Accumulated Income/(Accumulated Income + Income Essential for provision of Education, Medical relief)
                /// </summary>
                public class SrcRevCapApplctnJson
                {
                    /// <summary>
                    /// Income
                    /// </summary>
                    public class OthersIncJson
                    {
                        /// <summary>
                        /// Drop Down
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// Nature of Income
                            /// </summary>
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Revenue
                            /// </summary>
                            public long OthRevAmount { get; set; }
                            /// <summary>
                            /// Capital
                            /// </summary>
                            public long OthCapAmount { get; set; }
                        }

                        /// <summary>
                        /// Total Income
                        /// </summary>
                        public CapRevTotJson TotOthersInc { get; set; }
                        /// <summary>
                        /// Drop Down details, array
                        /// </summary>
                        public System.Collections.Generic.List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    }

                    /// <summary>
                    /// Total (3)
                    /// </summary>
                    public CapRevTot2Json TotSrcRevCapApplctn { get; set; }
                    /// <summary>
                    /// Income derived from property held under trust part for charitable and Part for non-charitable or religious purposes by applying sub-section(1) of section 11
                    /// </summary>
                    public CapRevTotJson IncDerFrmPrprty { get; set; }
                    /// <summary>
                    /// Income accumulated or set apart in earlier year(s) 
                    /// </summary>
                    public CapRevTotJson IncAccumulatedEarlierYr { get; set; }
                    /// <summary>
                    /// Income of the previous year deemed to be applied during the year
                    /// (deemed application)
                    /// </summary>
                    public CapRevTotJson IncDeemdPrcdngYr { get; set; }
                    /// <summary>
                    /// Income of any earlier year(s) upto 15 per cent of the income (before applicationu/s 11(1)/(1A)) applied during the year for specific purposes under clause (a) to sub-section(1) of section 11 
                    /// </summary>
                    public CapRevTotJson EarlierYrIncUpto15Per { get; set; }
                    /// <summary>
                    /// Corpus fund
                    /// </summary>
                    public CapRevTotJson Corpus { get; set; }
                    /// <summary>
                    /// Borrowed fund 
                    /// </summary>
                    public CapRevTotJson BorrowedFund { get; set; }
                    /// <summary>
                    /// Other Income Details
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                }

                /// <summary>
                /// Capital Revenue Total
                /// </summary>
                public class CapRevTotJson
                {
                    /// <summary>
                    /// Revenue
                    /// </summary>
                    public long Revenue { get; set; }
                    /// <summary>
                    /// Capital
                    /// </summary>
                    public long Capital { get; set; }
                    /// <summary>
                    /// Total
                    /// </summary>
                    public long Total { get; set; }
                }

                /// <summary>
                /// Capital Revenue Total
                /// </summary>
                public class CapRevTot2Json
                {
                    /// <summary>
                    /// Revenue
                    /// </summary>
                    public long Revenue { get; set; }
                    /// <summary>
                    /// Capital
                    /// </summary>
                    public long Capital { get; set; }
                    /// <summary>
                    /// Total
                    /// </summary>
                    public long Total { get; set; }
                }

                /// <summary>
                /// Amounts applied towardsobjects during the year 
                /// </summary>
                public AppTowExpTrstInstJson AppTowExpTrstInst { get; set; }
                /// <summary>
                /// Expenditure NOTAllowable As Per Application Clause 
                /// </summary>
                public ExpNotAllowedApplicationJson ExpNotAllowedApplication { get; set; }
                /// <summary>
                /// Source(S) of Revenue or Capital Nature Towardsexpenditure on Payment Made(1to 2) from Accumulated Income/(Accumulated Income+Income Essential For Provision of Education, Medical Relief)
                /// </summary>
                public SrcRevCapApplctnJson SrcRevCapApplctn { get; set; }
                /// <summary>
                /// Total amount applied during the Year (1 to 2)
                /// </summary>
                public CapRevTot2Json TotAmtAppDrngPrevYr { get; set; }
                /// <summary>
                /// Amount not paid by the end of the previous year ( out of current or earlier year income)
                /// </summary>
                public CapRevTotJson AmountNotPaidPY { get; set; }
                /// <summary>
                /// Amount paid during the year out of income before application
                /// </summary>
                public CapRevTotJson AmountPaidPY { get; set; }
                /// <summary>
                /// Total amount allowed during application (1 to 2 + 3 - 4)
                /// </summary>
                public CapRevTot2Json TotAmountAllowedApplication { get; set; }
            }

            /// <summary>
            /// ITRSchedGPEandPM
            /// </summary>
            public class ScheduleIE_IJson
            {
                /// <summary>
                /// Total Receipts including Voluntary Contribution received in the nature of
                /// </summary>
                public long TotRcptVoluntaryContr { get; set; }
                /// <summary>
                /// Applied / Incurred for the objects of the institution
                /// </summary>
                public long AppIncTwrdsObjInstn { get; set; }
                /// <summary>
                /// Income accumulated / set apart for application
                /// </summary>
                public long AccmltnOfInc { get; set; }
            }

            /// <summary>
            /// ITRSchedGPEandPM2
            /// </summary>
            public class ScheduleIE_IIJson
            {
                /// <summary>
                /// Total Receipts including Voluntary Contribution received in the nature of
                /// </summary>
                public long TotRcptVoluntaryContr { get; set; }
                /// <summary>
                /// Applied / Incurred for the objects of the institution
                /// </summary>
                public long AppIncTwrdsObjInstn { get; set; }
                /// <summary>
                /// Income accumulated / set apart for application
                /// </summary>
                public long AccmltnOfInc { get; set; }

                /// <summary>
                /// Any Income is taxable
                /// </summary>
                public string AnyIncomeTaxable { get; set; }
                /// <summary>
                /// Income under the head House Property
                /// </summary>
                public string HPIncome { get; set; }

                /// <summary>
                ///   Income under the head House Property 
                ///  </summary>
                public bool ShouldSerializeHPIncome()
                {
                    // HPIncome is a string, not an amount, and is left out when it is null or
                    // empty. AnyIncomeTaxable just above has no such method and is always written.
                    if (string.IsNullOrEmpty(HPIncome))
                        return false;
                    // A non-empty HPIncome is written as stored.
                    return true;
                }
                /// <summary>
                /// Income under the head Business / Profession
                /// </summary>
                public string BPIncome { get; set; }

                /// <summary>
                ///   Income under the head Business / Profession 
                ///  </summary>
                public bool ShouldSerializeBPIncome()
                {
                    // BPIncome uses the same rule: a null or empty value omits the key.
                    if (string.IsNullOrEmpty(BPIncome))
                        return false;
                    // Only a non-empty BPIncome reaches the JSON.
                    return true;
                }
                /// <summary>
                /// Income under the head Capital Gains
                /// </summary>
                public string CGIncome { get; set; }

                /// <summary>
                ///   Income under the head Capital Gains 
                ///  </summary>
                public bool ShouldSerializeCGIncome()
                {
                    // CGIncome is dropped when it is null or empty, so an unanswered head produces
                    // no key.
                    if (string.IsNullOrEmpty(CGIncome))
                        return false;
                    // A non-empty CGIncome is written unchanged.
                    return true;
                }
                /// <summary>
                /// Income under the head Other Sources
                /// </summary>
                public string OSIncome { get; set; }

                /// <summary>
                ///   Income under the head Other Sources 
                ///  </summary>
                public bool ShouldSerializeOSIncome()
                {
                    // OSIncome is left out when it is null or empty, matching the other three
                    // heads in this class.
                    if (string.IsNullOrEmpty(OSIncome))
                        return false;
                    // Any non-empty OSIncome, whitespace included, is serialised.
                    return true;
                }
            }

            /// <summary>
            /// ITRSchedGPEandPM3
            /// </summary>
            public class ScheduleIE_IIIJson
            {
                /// <summary>
                /// One row of the IE-III list, with address fields and amounts. Only
                /// PremisesBuildingName and RoadStreetPostOffice can be omitted. The other strings
                /// are written as null when unset, and the longs, including PinCode, as 0. The list
                /// itself has no NullValueHandling attribute, so an unset list is written as null.
                /// </summary>
                public class ScheduleIEIIIDtlsJson
                {
                    /// <summary>
                    /// Object of the Institution
                    /// </summary>
                    public string ObjectiveOfInstitution { get; set; }
                    /// <summary>
                    /// Flat/Door/Block
                    /// </summary>
                    public string FlatDoorBlockNumber { get; set; }
                    /// <summary>
                    /// Name of Premises/Building/Village
                    /// </summary>
                    public string PremisesBuildingName { get; set; }

                    /// <summary>
                    ///   Name of Premises/Building/Village 
                    ///  </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        // PremisesBuildingName is optional. A null or empty value omits the key,
                        // but AreaLocality and TownCityDistrict have no such rule.
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        // A non-empty building name is written as given.
                        return true;
                    }
                    /// <summary>
                    /// Road/Street/Post Office
                    /// </summary>
                    public string RoadStreetPostOffice { get; set; }

                    /// <summary>
                    ///   Road/Street/Post Office 
                    ///  </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        // RoadStreetPostOffice follows the same rule: null or empty means the key
                        // is absent.
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        // Only a non-empty value reaches the output.
                        return true;
                    }
                    /// <summary>
                    /// Area/Location
                    /// </summary>
                    public string AreaLocality { get; set; }
                    /// <summary>
                    /// Town/City/ District
                    /// </summary>
                    public string TownCityDistrict { get; set; }
                    /// <summary>
                    /// State
                    /// </summary>
                    public string StateCode { get; set; }
                    /// <summary>
                    /// Pincode
                    /// </summary>
                    public long PinCode { get; set; }
                    /// <summary>
                    /// Total Voluntary Contribution in the nature of
                    /// </summary>
                    public long TotRcptVoluntaryContr { get; set; }
                    /// <summary>
                    /// Grants from Government/Local Authority/Specified Instituions/Public Sector Company
                    /// </summary>
                    public long GovtGrants { get; set; }
                    /// <summary>
                    /// Amount Eligible for application to Objects
                    /// </summary>
                    public long AmountAppliedObj { get; set; }
                    /// <summary>
                    /// Balance Accumulated
                    /// </summary>
                    public long BalanceAccumulated { get; set; }
                }

                /// <summary>
                /// Schedule IEIII Details array
                /// </summary>
                public System.Collections.Generic.List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }
            }

            /// <summary>
            /// ITRSchedGPEandPM4
            /// </summary>
            public class ScheduleIE_IVJson
            {
                /// <summary>
                /// Same layout as the IE-III row, except that PinCode is an int here rather than a
                /// long, and GrossAnnualReceipts replaces the contribution and grant amounts. An
                /// unset list of these rows is written as null.
                /// </summary>
                public class ScheduleIEIVDtlsJson
                {
                    /// <summary>
                    /// Object of the Institution
                    /// </summary>
                    public string ObjectiveOfInstitution { get; set; }
                    /// <summary>
                    /// Flat/Door/Block
                    /// </summary>
                    public string FlatDoorBlockNumber { get; set; }
                    /// <summary>
                    /// Name of Premises/Building/Village
                    /// </summary>
                    public string PremisesBuildingName { get; set; }

                    /// <summary>
                    ///   Name of Premises/Building/Village 
                    ///  </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        // PremisesBuildingName is omitted when it is null or empty. Every other
                        // string in the row is always written.
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        // A non-empty building name is serialised unchanged.
                        return true;
                    }
                    /// <summary>
                    /// Road/Street/Post Office
                    /// </summary>
                    public string RoadStreetPostOffice { get; set; }

                    /// <summary>
                    ///   Road/Street/Post Office 
                    ///  </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        // RoadStreetPostOffice is left out when it is null or empty.
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        // Any non-empty text, including spaces, is written.
                        return true;
                    }
                    /// <summary>
                    /// Area/Location
                    /// </summary>
                    public string AreaLocality { get; set; }
                    /// <summary>
                    /// Town/City/ District
                    /// </summary>
                    public string TownCityDistrict { get; set; }
                    /// <summary>
                    /// State
                    /// </summary>
                    public string StateCode { get; set; }
                    /// <summary>
                    /// Pincode
                    /// </summary>
                    public int PinCode { get; set; }
                    /// <summary>
                    /// Gross Annual Receipts
                    /// </summary>
                    public long GrossAnnualReceipts { get; set; }
                    /// <summary>
                    /// Amount Eligible for application to Objects
                    /// </summary>
                    public long AmountAppliedObj { get; set; }
                    /// <summary>
                    /// Balance Accumulated
                    /// </summary>
                    public long BalanceAccumulated { get; set; }
                }

                /// <summary>
                /// Schedule Element IV Details,array
                /// </summary>
                public System.Collections.Generic.List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }
                /// <summary>
                /// Sum of Gross Annual Receipts (Schedule IE-IV-4) for all objects (Enter 14 in Part F or J as the case maybe column (c)
                /// </summary>
                public long SumGrossAnnualReceipts { get; set; }
            }

            /// <summary>
            /// SCHEDULE HP
            /// </summary>
            public partial class ScheduleHPJson
            {
                /// <summary>
                /// Property Details Array
                /// </summary>
                public System.Collections.Generic.List<PropertyDetailsJson> PropertyDetails { get; set; }
                /// <summary>
                /// Amount to be aggregated with the net income of the previous years, for the purposes of proviso of section 11(2)
                /// </summary>
                public long PassThroghIncome { get; set; }
            }
        }
    }
}
