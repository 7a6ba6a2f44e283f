/*
 * Defines a tree of plain property classes, nested under ITR7U_24MainJson.ITR7Json, that
 * Newtonsoft.Json writes to and reads from JSON, with amounts as long and text or dates as string.
 * No member computes anything: totals, net figures and closing balances hold whatever value is
 * assigned. Output is shaped in two ways. Public ShouldSerialize{Property} methods drop null or
 * empty strings, and JsonProperty with NullValueHandling.Ignore drops null lists or objects; all
 * other members are written even when null or zero. Several types share a shape but are distinct
 * C# types, so values cannot be assigned across them without copying members.
 */
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7U_24MainJson
    {
        #region child class

        public partial class ITR7Json
        {

            public partial class ITRScheduleJJson
            {

                public partial class ScheduleJ_A1Json
                {

                    public partial class ScheduleJ_A1DtlsJson
                    {

                        // N4
                        public long Investment_11_5_Other { get; set; }

                    }
                }

                /// <summary>
                /// Holds row figures in ScheduleJ_A2Dtls and column totals in the Tot* properties.
                /// The totals are separate properties, not sums over the list. For example, two
                /// rows with OpeningBlc 100 and 50 leave TotOpeningBlc at 0 until something assigns
                /// 150.
                /// </summary>
                public class ScheduleJ_A2Json
                {

                    /// <summary>
                    /// There is no NullValueHandling attribute here, so under default serializer
                    /// settings a null list is written as JSON null and an empty list as []. On
                    /// reading, an absent key leaves the property null.
                    /// </summary>
                    public List<ScheduleJ_A2DtlsJson> ScheduleJ_A2Dtls { get; set; }

                    /// <summary>
                    /// Being a long, this defaults to 0 and is always written, so an unset total
                    /// appears as 0 rather than being left out.
                    /// </summary>
                    public long TotOpeningBlc { get; set; }
                    // N5
                    public long TotLoanBorrow { get; set; }
                    // N6
                    public long TotAppliedPY { get; set; }
                    // N7
                    public long TotRepayment { get; set; }
                    // N8
                    public long TotTotRepOfLoan { get; set; }
                    // N9
                    public long TotClosingBlc { get; set; }

                    /// <summary>
                    /// One row of the list above. Its only conditional member is FinacialYr; the
                    /// amount fields are always written.
                    /// </summary>
                    public class ScheduleJ_A2DtlsJson
                    {
                        // N1
                        public long OpeningBlc { get; set; }
                        // N2
                        public long LoanBorrow { get; set; }
                        // N3
                        public long AppliedPY { get; set; }
                        // N4
                        public long Repayment { get; set; }
                        /// <summary>
                        /// The property name is spelled FinacialYr, and that exact spelling is the
                        /// JSON key Newtonsoft uses by default. It is also the name the
                        /// ShouldSerialize method below must match.
                        /// </summary>
                        public string FinacialYr { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json looks for a public bool method named ShouldSerialize
                        /// plus the property name and calls it before writing that property; false
                        /// leaves the key out. Reading JSON is unaffected.
                        /// </summary>
                        public bool ShouldSerializeFinacialYr()
                        {
                            // Only null and "" count as empty. For example, null gives false and
                            // the key is dropped, while a single space gives true and " " is
                            // written.
                            if (string.IsNullOrEmpty(FinacialYr)) return false; else return true;
                        }
                        // N5
                        public long TotRepOfLoan { get; set; }
                        // N6
                        public long ClosingBlc { get; set; }
                    }
                }

            }

            /// <summary>
            /// Groups two branches, SourcesOfFund and ApplicationOfFunds, each written as a nested
            /// object under its property name. It also declares a second CurrentAssetsLoanAdvJson
            /// type at this level.
            /// </summary>
            public class PARTA_BSJson
            {
                #region sources of fund
                /// <summary>
                /// Combines two nested objects, OwnFund and LongTermBorrowings, with two flat
                /// amounts. TotSourceFund is stored as assigned and is not summed from the other
                /// members here.
                /// </summary>
                public class SourcesOfFundJson
                {
                    #region own fund
                    /// <summary>
                    /// The five amounts are always written. OtherReserve is omitted when null, and
                    /// TotalOtherReserve and TotalFund are stored values that nothing here derives
                    /// from the list or the other fields.
                    /// </summary>
                    public class OwnFundJson
                    {
                        // N1
                        public long Corpus80G { get; set; }
                        // N2
                        public long OtherCorpus { get; set; }
                        // N3
                        public long AccumulatedInc { get; set; }
                        // N4
                        public long AccumulatedIncUS10_11 { get; set; }
                        // N5
                        public long BalDeemedInc { get; set; }
                        /// <summary>
                        /// With Ignore, a null list produces no OtherReserve key at all. An empty
                        /// list is not null, so it is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherReserveAmountJson> OtherReserve { get; set; }
                        /// <summary>
                        /// Nature has no ShouldSerialize method, so a null Nature is written as
                        /// JSON null inside each entry under default settings.
                        /// </summary>
                        public class OtherReserveAmountJson
                        {
                            // N1
                            public string Nature { get; set; }

                            // N2
                            public long Amount { get; set; }

                        }
                        // N6
                        public long TotalOtherReserve { get; set; }
                        // N7
                        public long TotalFund { get; set; }
                    }
                    /// <summary>
                    /// Unlike OtherReserve, a null OwnFund is not suppressed; under default
                    /// settings it is written as "OwnFund": null.
                    /// </summary>
                    public OwnFundJson OwnFund { get; set; }
                    #endregion
                    #region Long Term Borrowings
                    /// <summary>
                    /// TotalLoanFund is not computed from SecuredLoan and UnSecuredLoan. Secured
                    /// 400 and unsecured 100 leave it at 0 unless 500 is assigned.
                    /// </summary>
                    public class LongTermBorrowingsJson
                    {
                        // N1
                        public long SecuredLoan { get; set; }
                        // N2
                        public long UnSecuredLoan { get; set; }
                        // N3
                        public long TotalLoanFund { get; set; }
                    }
                    /// <summary>
                    /// Has no null-handling attribute, so a null value is written as JSON null
                    /// under default settings.
                    /// </summary>
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }
                    #endregion
                    // N3S4	ADVANCES LIABLE TO COLLECTING PAYMENT AGAINST BILL FOR SUPPLY
                    public long Advances { get; set; }
                    // N3S5	ADVANCES LIABLE TO COLLECTING PAYMENT AGAINST BILL FOR SUPPLY
                    public long TotSourceFund { get; set; }
                }
                public SourcesOfFundJson SourcesOfFund { get; set; }
                #endregion
                #region Application of funds
                /// <summary>
                /// Holds fixed assets, investments and a current-assets block, plus flat totals.
                /// TotalApplicationOfFunds and the two OutOf5 amounts are plain stored values.
                /// </summary>
                public class ApplicationOfFundsJson
                {
                    #region FIXED ASSETS
                    /// <summary>
                    /// NetBlock is independent of the other two fields here; GrossBlock 1000 and
                    /// Depreciation 300 do not set NetBlock to 700 unless a caller does.
                    /// </summary>
                    public class FixedAssetJson
                    {
                        // N1S1      GROSS BLOCK
                        public long GrossBlock { get; set; }
                        // N2S1    DEPRECIATION
                        public long Depreciation { get; set; }
                        // N3S1      NET BLOCK
                        public long NetBlock { get; set; }
                    }
                    /// <summary>
                    /// A null FixedAsset is written as JSON null under default settings, since no
                    /// attribute suppresses it.
                    /// </summary>
                    public FixedAssetJson FixedAsset { get; set; }
                    #endregion
                    // N2s4	INVESTEMENTS
                    public long Investements { get; set; }
                    #region CURRENT ASSETS	LOANS AND ADVANCES
                    /// <summary>
                    /// The ApplicationOfFunds.CurrentAssetsLoanAdv property below uses this nested
                    /// type. C# resolves a simple type name in the innermost enclosing type first,
                    /// so it does not use the same-named class declared later at the PARTA_BSJson
                    /// level.
                    /// </summary>
                    public class CurrentAssetsLoanAdvJson
                    {
                        #region CURRENT ASSETS
                        /// <summary>
                        /// The formula in the comment below is not applied by the class.
                        /// TotCurrAssets holds only what is assigned, and the nested cash object is
                        /// written separately under CashNCashEquivalents.
                        /// </summary>
                        public class CurrentAssetsJson
                        {
                            // N1=N1s1+n1s2
                            // N1S1	INVENTORY
                            public long Inventory { get; set; }
                            // N1S2	SUNDRY DEBTOR
                            public long SundryDebtor { get; set; }
                            #region CASH & CASH EQUIVALENTS
                            /// <summary>
                            /// The total is not derived. BalWithBanks 500, CashInHand 20 and Others
                            /// 0 give TotCashNCashEquivalents 520 only if 520 is assigned;
                            /// otherwise it serializes as 0.
                            /// </summary>
                            public class CashNCashEquivalentsJson
                            {
                                // N1=N1s1+n1s2
                                // N1S1	BALANCE WITH SCHEDULED BANKS
                                public long BalWithBanks { get; set; }
                                // N1S2	CASH-IN-HAND
                                public long CashInHand { get; set; }
                                // N1S3	OTHERS
                                public long Others { get; set; }
                                // N2=N2s1+n2s2+n2s3
                                public long TotCashNCashEquivalents { get; set; }
                            }
                            /// <summary>
                            /// Has no NullValueHandling attribute, so a null cash object appears as
                            /// JSON null under default settings.
                            /// </summary>
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            #endregion
                            // N1S3	OTHER CURRENT ASSETS
                            public long OtherCurrAssets { get; set; }
                            // N2	TOTAL ( OF N1S1+N1S2+N1S3)
                            public long TotCurrAssets { get; set; }
                        }
                        /// <summary>
                        /// The object is written whole under the key CurrentAssets; a null
                        /// reference is written as null under default settings.
                        /// </summary>
                        public CurrentAssetsJson CurrentAssets { get; set; }
                        #endregion
                        // N2	LOANS AND ADVANCES
                        public long LoansandAdvances { get; set; }
                        // N3	TOTAL(OF N2S1+N2S2+N2S3+N2S4) 
                        public long Total { get; set; }
                        #region CURRENT LIABILITIES & PROVISIONS
                        /// <summary>
                        /// Nests a liabilities object and adds Provisions and a combined total, all
                        /// stored as assigned.
                        /// </summary>
                        public class CurrLiabilitiesProviosionsJson
                        {
                            #region CURRENT LIABILITIES
                            /// <summary>
                            /// Both payables and their total are independent longs. SundryCreditor
                            /// 80 and OtherPayable 20 do not make the total 100 by themselves.
                            /// </summary>
                            public class CurrLiabilityJson
                            {	// N1=N1s1+N1s2
                                // N1S1	SUNDRY CREDITORS
                                public long SundryCreditor { get; set; }
                                // N1S2	OTHER PAYABLE
                                public long OtherPayable { get; set; }
                                // N2	TOTAL ( OF N1S1+N1S2)
                                public long TotalCurrLiabilitiesProviosions { get; set; }

                            }
                            /// <summary>
                            /// Written as a nested object keyed CurrLiability; a null value is
                            /// written as null under default settings.
                            /// </summary>
                            public CurrLiabilityJson CurrLiability { get; set; }
                            #endregion
                            // N4	PROVISIONS
                            public long Provisions { get; set; }
                            // N5	TOTAL - CURRENT LIABILITIES & PROVISIONS(OF N2S2+N4) 
                            public long TotCurrLiabilitiesandprovisions { get; set; }
                        }
                        /// <summary>
                        /// Carries the liabilities side inside the same object as the assets, so
                        /// both sit under one CurrentAssetsLoanAdv key in the output.
                        /// </summary>
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }

                        // N5	NET CURRENT ASSETS / N3-N5
                        public long NetCurrAssets { get; set; }
                    }
                    /// <summary>
                    /// The declared type here is the nested class above, not the same-named class
                    /// that follows. A value built from the later class cannot be assigned to this
                    /// property without copying its members.
                    /// </summary>
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv { get; set; }
                    #endregion
                    // N5	ACCUMULATED BALANCE APP FOR ANY OTHER RESERVOIR
                    public long AccBalAnyOthRes { get; set; }

                    // N5S1	TOTAL
                    public long TotalApplicationOfFunds { get; set; }
                    // N5S1(a)	OUT OF N5:OTHERS INVESTMENT PROHIBITED UNDER SEC.11(5)(U/S.11(9))	
                    public long OutOf5InvModesUS11_5 { get; set; }
                    // N5S1(b)	OUT OF N5OTHERS:INVESTMENT PROHIBITED UND SEC.13(1)(c)(iv)	
                    public long OutOf5InvModesOthUS11_5 { get; set; }
                }
                /// <summary>
                /// A null value is written as "ApplicationOfFunds": null under default serializer
                /// settings.
                /// </summary>
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; }

                /// <summary>
                /// This class has the same member names and nesting as the one inside
                /// ApplicationOfFundsJson, so the two serialize to the same JSON keys. They remain
                /// distinct C# types, though: JSON written from one can be read into the other, but
                /// a reference cannot be assigned across them.
                /// </summary>
                public class CurrentAssetsLoanAdvJson
                {
                    /// <summary>
                    /// Has the same keys as the nested CurrentAssetsJson, with the members in a
                    /// different order. Newtonsoft writes properties in declaration order by
                    /// default, so the key order differs while the key set is the same.
                    /// </summary>
                    public class CurrentAssetsJson
                    {
                        // INVENTORY
                        public long Inventory { get; set; }
                        // SUNDRY DEBTOR
                        public long SundryDebtor { get; set; }
                        // OTHER CURRENT ASSETS
                        public long OtherCurrAssets { get; set; }
                        // TOTAL CURRENT ASSETS
                        public long TotCurrAssets { get; set; }
                        /// <summary>
                        /// Its total is a stored value like its counterpart and is not computed
                        /// from the three balances.
                        /// </summary>
                        public class CashNCashEquivalentsJson
                        {
                            // BALANCE WITH SCHEDULED BANKS
                            public long BalWithBanks { get; set; }
                            // CASH-IN-HAND
                            public long CashInHand { get; set; }
                            // OTHERS
                            public long Others { get; set; }
                            // TOTAL CASH & CASH EQUIVALENTS
                            public long TotCashNCashEquivalents { get; set; }
                        }
                        /// <summary>
                        /// A null value is written as JSON null under default settings.
                        /// </summary>
                        public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                    }
                    public CurrentAssetsJson CurrentAssets { get; set; }
                    // LOANS AND ADVANCES
                    public long LoansandAdvances { get; set; }
                    // TOTAL
                    public long Total { get; set; }
                    /// <summary>
                    /// Matches the liabilities class nested in ApplicationOfFundsJson key for key,
                    /// but is a separate type.
                    /// </summary>
                    public class CurrLiabilitiesProviosionsJson
                    {
                        /// <summary>
                        /// Its total is independent of SundryCreditor and OtherPayable, so it must
                        /// be assigned explicitly to be non-zero.
                        /// </summary>
                        public class CurrLiabilityJson
                        {
                            // SUNDRY CREDITORS
                            public long SundryCreditor { get; set; }
                            // OTHER PAYABLE
                            public long OtherPayable { get; set; }
                            // TOTAL CURRENT LIABILITIES
                            public long TotalCurrLiabilitiesProviosions { get; set; }
                        }
                        public CurrLiabilityJson CurrLiability { get; set; }
                        // PROVISIONS
                        public long Provisions { get; set; }
                        // TOTAL - CURRENT LIABILITIES & PROVISIONS
                        public long TotCurrLiabilitiesandprovisions { get; set; }
                    }
                    /// <summary>
                    /// Together with NetCurrAssets below, it completes a shape identical to the
                    /// nested CurrentAssetsLoanAdvJson.
                    /// </summary>
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                    // NET CURRENT ASSETS
                    public long NetCurrAssets { get; set; }
                }

                #endregion
            }
            
            /// <summary>
            /// Holds three groups: a closing balance under ClosngBalSchJ, reasons of difference,
            /// and a closing balance under ClosngBalBalSheet. Every group carries the same three
            /// amount columns, each in its own C# type.
            /// </summary>
            public class ITRScheduleRJson
            {

                /// <summary>
                /// Shares its members with ReconcilliationElmnt2Json and ReconcilliationElmnt3Json,
                /// so all three serialize to the same keys but are not interchangeable types.
                /// </summary>
                public class ReconcilliationElmntJson
                {
                    // N1 Corpus (out of S.80G(2)(b)
                    public long CorpOutOf80G2b { get; set; }

                    // N2 Other Corpus received from Anonymous Donations
                    public long OthCorpReceived { get; set; }
                    // N3 OTHER THAN CORPUS FUND
                    public long CorpOthThan { get; set; }
                }
                /// <summary>
                /// Typed with the first reconciliation class; a null value is written as JSON null
                /// under default settings.
                /// </summary>
                public ReconcilliationElmntJson ClosngBalSchJ { get; set; }

                /// <summary>
                /// Each reason is a three-column amount object. TotalReasonsOfDiff is a stored
                /// value, not a sum of the reasons below it.
                /// </summary>
                public class ReasonsOfDiffJson
                {
                    // N1N S1 TOTAL OF ALL REASONS
                    public ReconcilliationElmnt2Json TotalReasonsOfDiff { get; set; }
                    /// <summary>
                    /// A null reason object is written as JSON null rather than omitted, since no
                    /// attribute suppresses it.
                    /// </summary>
                    public ReconcilliationElmnt2Json PurchFixedAsset { get; set; }
                    public ReconcilliationElmnt2Json Depreciation { get; set; }
                    public ReconcilliationElmnt2Json AnyOthReason { get; set; }
                }
                /// <summary>
                /// The reasons container is written whole under ReasonsOfDiff; a null reference is
                /// written as null under default settings.
                /// </summary>
                public ReasonsOfDiffJson ReasonsOfDiff { get; set; }
                /// <summary>
                /// Declared after the class that uses it, which C# allows within the same
                /// containing type. Its three amounts default to 0 and are always written.
                /// </summary>
                public class ReconcilliationElmnt2Json
                {
                    // N1 Corpus (out of S.80G(2)(b)
                    public long CorpOutOf80G2b { get; set; }
                    // N2 Other Corpus received from Anonymous Donations
                    public long OthCorpReceived { get; set; }
                    // N3 OTHER THAN CORPUS FUND
                    public long CorpOthThan { get; set; }
                }

                /// <summary>
                /// Used only by ClosngBalBalSheet below; it is otherwise identical to the other two
                /// reconciliation classes.
                /// </summary>
                public class ReconcilliationElmnt3Json
                {
                    // N1 Corpus (out of S.80G(2)(b)
                    public long CorpOutOf80G2b { get; set; }
                    // N2 Other Corpus received from Anonymous Donations
                    public long OthCorpReceived { get; set; }
                    // N3 OTHER THAN CORPUS FUND
                    public long CorpOthThan { get; set; }
                }
                /// <summary>
                /// Typed with the third reconciliation class, so it cannot take a
                /// ReconcilliationElmntJson instance from ClosngBalSchJ directly.
                /// </summary>
                public ReconcilliationElmnt3Json ClosngBalBalSheet { get; set; }
            }

            /// <summary>
            /// Holds a list of per-transfer rows plus two totals. The totals are stored values that
            /// nothing here sums from the list.
            /// </summary>
            public class ScheduleVDAJson
            {
                #region VDA
                /// <summary>
                /// Both dates are plain strings. No format is checked or converted, so whatever
                /// text is assigned is written verbatim, and a null date is written as JSON null.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    // N0
                    public string DateofAcquisition { get; set; }
                    // N1
                    public string DateofTransfer { get; set; }
                    // N2
                    public string HeadUndIncTaxed { get; set; }
                    // N3
                    public long AcquisitionCost { get; set; }
                    // N4
                    public long ConsidReceived { get; set; }
                    // N5
                    public long IncomeFromVDA { get; set; }
                }
                /// <summary>
                /// A null list is left out of the output entirely, while an empty list is written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                #endregion
                // N1
                public long TotIncBusiness { get; set; }
                // N2
                public long TotIncCapGain { get; set; }
            }

            /// <summary>
            /// Most string members have a matching ShouldSerialize method and vanish when null or
            /// empty. BooksOfAccMaintained and VoluntaryContribution have none, so they are written
            /// even when null. The long amounts at the end are always written.
            /// </summary>
            public class ScheduleLAJson
            {
                // N1 Recognised by ECI	
                public string RegisterUS29A { get; set; }
                /// <summary>
                /// Newtonsoft pairs this method with RegisterUS29A by name. For example, "" drops
                /// the key, while "N" is written.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(RegisterUS29A)) return false; else return true;
                }

                // N2 Recognition number given by ECI
                public string RegisterNum { get; set; }
                /// <summary>
                /// Drops RegisterNum when it is null or "". The key is omitted rather than written
                /// as an empty string.
                /// </summary>
                public bool ShouldSerializeRegisterNum()
                {
                    if (string.IsNullOrEmpty(RegisterNum)) return false; else return true;
                }

                // N3 Date from which Registration w/s 12A of IT Act to become effective
                public string DateRegisterUS29A { get; set; }
                /// <summary>
                /// Suppresses the date key when it is null or ""; a non-empty string of any format
                /// is kept.
                /// </summary>
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(DateRegisterUS29A)) return false; else return true;
                }

                // N4 Political Parties recognized by ECI
                public string RecognizedByECI { get; set; }
                /// <summary>
                /// Works like the other ShouldSerialize methods; only null and "" remove
                /// RecognizedByECI from the output.
                /// </summary>
                public bool ShouldSerializeRecognizedByECI()
                {
                    if (string.IsNullOrEmpty(RecognizedByECI)) return false; else return true;
                }

                // N5 From what Date?
                public string DateOfRecognition { get; set; }
                /// <summary>
                /// The date stays a string, and the key is omitted only when it is null or "".
                /// </summary>
                public bool ShouldSerializeDateOfRecognition()
                {
                    if (string.IsNullOrEmpty(DateOfRecognition)) return false; else return true;
                }
                // N7 AccountsMaintained
                public string BooksOfAccMaintained { get; set; }
                // N8 AccountsAudited
                public string AccountsAudited { get; set; }
                /// <summary>
                /// Applies to AccountsAudited only; BooksOfAccMaintained just above has no such
                /// method and is always written.
                /// </summary>
                public bool ShouldSerializeAccountsAudited()
                {
                    if (string.IsNullOrEmpty(AccountsAudited)) return false; else return true;
                }
                /// <summary>
                /// Every member is a string without a ShouldSerialize method. Once this object is
                /// present, its null members are written as JSON null under default settings.
                /// </summary>
                public class AuditDetailsSchLAJson
                {
                    // N1 Date on which Audit Report was obtained in Form No.10B
                    public string DateOfAudit { get; set; }
                    // N2 Auditor Name
                    public string AuditorName { get; set; }
                    // N3 Auditor Membarship Number
                    public string AuditorMemNo { get; set; }
                    // N4 Audit Firm Name
                    public string AudFrmName { get; set; }
                    // N5 Audit Firm Registration Number
                    public string AudFrmRegNo { get; set; }
                    // N6 Audit Firm PAN
                    public string AudFrmPAN { get; set; }
                    // N7 Audit Firm Aadhaar Number
                    public string AudFrmAadhaar { get; set; }
                    // N8 Audit Date
                    public string AuditDate { get; set; }
                }
                /// <summary>
                /// When AuditDetailsSchLA is null, the whole key is left out instead of being
                /// written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }
                // N9 If Accounts are Audited,Form 3cl has been furnished?
                public string ReportUs29 { get; set; }
                /// <summary>
                /// Drops ReportUs29 when it is null or ""; a value of " " is kept because only null
                /// and "" count as empty.
                /// </summary>
                public bool ShouldSerializeReportUs29()
                {
                    if (string.IsNullOrEmpty(ReportUs29)) return false; else return true;
                }
                // N10 Digital Signature/E-sign Date
                public string SubmissionDate { get; set; }
                /// <summary>
                /// Controls SubmissionDate only. The date text is never parsed, and emptiness is
                /// the only test.
                /// </summary>
                public bool ShouldSerializeSubmissionDate()
                {
                    if (string.IsNullOrEmpty(SubmissionDate)) return false; else return true;
                }
                // N11
                public string VoluntaryContribution { get; set; }
                // N13
                public string VoluntaryContributionElecBond { get; set; }
                /// <summary>
                /// Drops VoluntaryContributionElecBond when it is null or "".
                /// VoluntaryContribution, declared just before it, has no such method.
                /// </summary>
                public bool ShouldSerializeVoluntaryContributionElecBond()
                {
                    if (string.IsNullOrEmpty(VoluntaryContributionElecBond)) return false; else return true;
                }
                // N15	
                public string DonExceElectoralBond { get; set; }
                /// <summary>
                /// Works the same way as the others: the DonExceElectoralBond key appears only when
                /// the string has at least one character.
                /// </summary>
                public bool ShouldSerializeDonExceElectoralBond()
                {
                    if (string.IsNullOrEmpty(DonExceElectoralBond)) return false; else return true;
                }
                // N16
                public long TotVCReceived { get; set; }
                // N17 Cash
                public long AggregateVCUpto20000 { get; set; }
                // N18 Cash
                public long AggregateVC2000Cash { get; set; }
                // N19 Other than Cash
                public long AggregateVC2000OtherThanCash { get; set; }
                // N20
                public long AggregateVCMoreThan20000 { get; set; }
            }

            /// <summary>
            /// AuditReportDate is the only conditional member. The other strings are written even
            /// when null, and the nested contribution details are written as null under default
            /// settings when unset.
            /// </summary>
            public class ScheduleETJson
            {
                // N0
                public string BooksOfAccMaintained { get; set; }

                // N2
                public string VoluntaryContribution { get; set; }

                // N7
                public string RecordsMaintainedWithPAN { get; set; }
                // N5
                public string AccountsAudited { get; set; }
                // N6
                public string AuditReportDate { get; set; }
                /// <summary>
                /// Newtonsoft calls this before writing AuditReportDate; null or "" drops the key,
                /// and any other text is written.
                /// </summary>
                public bool ShouldSerializeAuditReportDate()
                {
                    if (string.IsNullOrEmpty(AuditReportDate)) return false; else return true;
                }
                // N7
                public string ReportAsPerRule17CA { get; set; }
                /// <summary>
                /// Every member is a long that defaults to 0 and is always written. Total and
                /// ClosingBalance are stored as assigned; for example, an OpeningBalance of 10 and
                /// a contribution of 5 do not set TotalAfterVoluntaryContribution to 15.
                /// </summary>
                public class VoluntaryContributionDtlsJson
                {
                    // N8S1
                    
                    public long OpeningBalance { get; set; }
                    // N8S2
                    
                    public long VoluntaryContributionDuringYr { get; set; }
                    // N8S3
                    
                    public long TotalAfterVoluntaryContribution { get; set; }
                    // N8S4
                    
                    public long AmtDistToPoliticalParties { get; set; }
                    // N8S5
                    
                    public long AmtSpentOnManagingAffairs { get; set; }
                    // N8S6
                    
                    public long Total { get; set; }
                    // N8S7
                    
                    public long TotAmtExeUndSec13B { get; set; }
                    // N8S8
                    
                    public long ClosingBalance { get; set; }
                }
                /// <summary>
                /// Has no null-handling attribute, so a null value appears as JSON null under
                /// default settings.
                /// </summary>
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }
            }

            /// <summary>
            /// Splits contributions into Local and Foreign objects and adds a TotalContribution and
            /// an anonymous-donation block. TotalContribution is not summed from the other members.
            /// </summary>
            public class ScheduleVCJson
            {
                // N1
                public class LocalJson
                {
                    // N1S1
                    
                    public long CorpusFundDonation { get; set; }
                    // N1S2
                    
                    public long CorpusFundDonationUS80G2b { get; set; }
                    // N1S3
                    
                    public long CorpusFundDonationOther80G2b { get; set; }
                    // N1S4
                    
                    public long GrantsReceivedFormGovt { get; set; }
                    // N1S5
                    
                    public long GrantsReceivedFromCompanie { get; set; }
                    // N1S6
                    
                    public long OtherSpecificGrants { get; set; }
                    // N1S7
                    
                    public long OtherDonation { get; set; }
                
                    // N46
                    public long TotalOtherThanCorpusFund { get; set; }
                    // N47
                    
                    public long VoluntaryContribution { get; set; }

                }
                /// <summary>
                /// A null Local is written as JSON null under default settings.
                /// </summary>
                public LocalJson Local { get; set; }
                /// <summary>
                /// Repeats the first three corpus fields of LocalJson, but it is a separate type.
                /// It adds PurposeOfContribution, the only conditional member in ScheduleVCJson.
                /// </summary>
                public class ForeignJson
                {
                    // N1S1
                    
                    public long CorpusFundDonation { get; set; }
                    // N1S2
                    
                    public long CorpusFundDonationUS80G2b { get; set; }
                    // N1S3
                    
                    public long CorpusFundDonationOther80G2b { get; set; }
		
                    //N35
                    public long OtherThanCorpusFund { get; set; }

                    // N36
                    public long ForeignContribution { get; set; }

                    // N37
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        // The method can sit above the property it controls, because Newtonsoft
                        // matches ShouldSerialize methods by name rather than by position. Null or
                        // "" leaves PurposeOfContribution out.
                        if (string.IsNullOrEmpty(PurposeOfContribution)) return false; else return true;
                    }
                    /// <summary>
                    /// Omitted from output when null or "" because of the method above; any other
                    /// text is written.
                    /// </summary>
                    public string PurposeOfContribution { get; set; }
                }
                /// <summary>
                /// A null Foreign is written as JSON null, since no attribute suppresses it.
                /// </summary>
                public ForeignJson Foreign { get; set; }

                // N2
                public long TotalContribution { get; set; }
                // N3
                public class AnonymousDonationsJson
                {
                    // N4
                    public long AggregateAnonymousDonations { get; set; }

                    // N5
                    public long TotalDonationsReceived { get; set; }
                
                    // N6
                    public long AnonymousDonations115BBC { get; set; }
                    // N7
                    public long AnonymousDonationsOthr115BBC { get; set; }
                }
                /// <summary>
                /// Its four amounts are independent longs; nothing here relates the anonymous
                /// totals to TotalDonationsReceived.
                /// </summary>
                public AnonymousDonationsJson AnonymousDonations { get; set; }
            }

            /// <summary>
            /// Every amount is a long that is always written. Only OthersInc can disappear from the
            /// output, and only when it is null. TotalofOtherIncomes and TotalofAggregateIncomes
            /// are stored values, not sums.
            /// </summary>
            public class ScheduleAIJson
            {
                // N1
                
                public long RecptMainObj { get; set; }
                // N2
                
                public long RecptsIncidentalObj { get; set; }
                // N3
                
                public long Rent { get; set; }
                // N4
                
                public long Commission { get; set; }
                // N5
                
                public long DividendIncome { get; set; }
                // N5A
                
                public long InterestIncome { get; set; }
                // N4C
                
                public long AgricultureIncome { get; set; }
                // N5B
                
                public long NetConsdrnTrnsfrCapAsst { get; set; }
                /// <summary>
                /// Wraps the list of other-income rows in its own object, so the JSON has
                /// OthersInc.OthersIncDtls rather than a bare array.
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// OthNatOfInc has no ShouldSerialize method, so a null value is written as
                    /// JSON null in each row.
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        // N0
                        
                        public string OthNatOfInc { get; set; }
                        // N3C
                        
                        public long OthAmount { get; set; }
                    }
                    /// <summary>
                    /// No attribute applies here, so once OthersInc exists, a null list is written
                    /// as JSON null under default settings.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }
                /// <summary>
                /// When OthersInc is null, the key is dropped entirely. A non-null wrapper with a
                /// null list still writes OthersInc.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                // N5C
                
                public long PassThroughIncome { get; set; }
                // N7
                
                public long TotalofOtherIncomes { get; set; }
                // N8
                
                public long TotalofAggregateIncomes { get; set; }

            }
            /// <summary>
            /// Built from two three-column amount types, CapRevTotJson for items and CapRevTot2Json
            /// for totals. They share the members Revenue, Capital and Total but cannot be assigned
            /// to each other. No member computes any column or total.
            /// </summary>
            public class ScheduleAJson
            {
                /// <summary>
                /// Eleven CapRevTotJson items plus CostNewAssetUs11_1A and a CapRevTot2Json total.
                /// A null item is written as JSON null under default settings.
                /// </summary>
                public class AppTowExpTrstInstJson
                {
                    public CapRevTotJson OtherThanCorpus { get; set; }
                    
                    public CapRevTotJson OtherThanCorpus85 { get; set; }
                    
                    public CapRevTotJson Religious { get; set; }
                    
                    public CapRevTotJson ReliefOfPoor { get; set; }
                    
                    public CapRevTotJson Educational { get; set; }
                    
                    public CapRevTotJson Yoga { get; set; }
                    
                    public CapRevTotJson MedicalRelief { get; set; }

                    public CapRevTotJson PreservationOfEnvrmnt { get; set; }
                    
                    public CapRevTotJson PreservationOfMonumentsEtc { get; set; }

                    public CapRevTotJson GeneralPublicUtility { get; set; }

                    public CapRevTotJson AppCantBeSpecIdentAbov { get; set; }

                    public CapRevTotJson CostNewAssetUs11_1A { get; set; }

                    /// <summary>
                    /// Uses the second amount type, so a CapRevTotJson instance cannot be assigned
                    /// here without copying Revenue, Capital and Total.
                    /// </summary>
                    public CapRevTot2Json TotalA1toA11 { get; set; }
                }
                /// <summary>
                /// A null value is written as JSON null under default serializer settings.
                /// </summary>
                public AppTowExpTrstInstJson AppTowExpTrstInst { get; set; }
                public class ExpNotAllowedApplicationJson
                {
                    /// <summary>
                    /// The total comes first in declaration order, so Newtonsoft writes it before
                    /// the items by default. Its value is stored as assigned and is not summed from
                    /// them.
                    /// </summary>
                    public CapRevTot2Json TotExpNotAllowedApplication { get; set; }
                    public CapRevTotJson DonFormingPartCorpusFund { get; set; }
                    
                    public CapRevTotJson DonationTowardsOtherThanCorpus { get; set; }
                    
                    public CapRevTotJson DonationNotSameObject { get; set; }

                    public CapRevTotJson DonationOtherThanTrust { get; set; }

                    public CapRevTotJson ApplctnOutIndiaApprvlObtnd { get; set; }
                    
                    public CapRevTotJson ApplctnOutIndiaApprvlNotObtnd { get; set; }
                    
                    public CapRevTotJson AppliedBeyondObject { get; set; }
                    
                    public CapRevTotJson AnyOthrDisallowableExpenditure { get; set; }
                }
                /// <summary>
                /// Has no null-handling attribute, so a null value appears as JSON null under
                /// default settings.
                /// </summary>
                public ExpNotAllowedApplicationJson ExpNotAllowedApplication { get; set; }

                public class SrcRevCapApplctnJson
                {
                    /// <summary>
                    /// Stored as assigned, like the other totals; it is not derived from the
                    /// CapRevTotJson items that follow.
                    /// </summary>
                    public CapRevTot2Json TotSrcRevCapApplctn { get; set; }
                    public CapRevTotJson IncDerFrmPrprty { get; set; }
                    
                    public CapRevTotJson IncAccumulatedEarlierYr { get; set; }

                    public CapRevTotJson IncDeemdPrcdngYr { get; set; }
                    
                    public CapRevTotJson EarlierYrIncUpto15Per { get; set; }
                    
                    public CapRevTotJson Corpus { get; set; }
                    
                    public CapRevTotJson BorrowedFund { get; set; }
                    /// <summary>
                    /// A source-of-funds group with its own rows. Unlike the rows in
                    /// ScheduleAIJson, each row here carries separate revenue and capital amounts.
                    /// </summary>
                    public class OthersIncJson
                    {
                        /// <summary>
                        /// Typed with the item class CapRevTotJson even though it is a total;
                        /// nothing here derives it from OthersIncDtls.
                        /// </summary>
                        public CapRevTotJson TotOthersInc { get; set; }
                        /// <summary>
                        /// Distinct from the same-named row type in ScheduleAIJson. Its nature
                        /// string is written as null when unset, and both amounts default to 0.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            
                            public string OthNatOfInc { get; set; }
                            
                            public long OthRevAmount { get; set; }
                            
                            public long OthCapAmount { get; set; }
                        }
                        /// <summary>
                        /// There is no attribute here, so within a non-null OthersInc, a null list
                        /// is written as JSON null under default settings.
                        /// </summary>
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    }
                    /// <summary>
                    /// A null OthersInc is left out of the output; every other member of
                    /// SrcRevCapApplctnJson is written even when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                }
                public SrcRevCapApplctnJson SrcRevCapApplctn { get; set; }
                /// <summary>
                /// Uses the total type; a null value is written as JSON null under default
                /// settings.
                /// </summary>
                public CapRevTot2Json TotAmtAppDrngPrevYr { get; set; }
                /// <summary>
                /// Total is independent of Revenue and Capital. Revenue 300 and Capital 200 leave
                /// Total at 0 unless 500 is assigned.
                /// </summary>
                public class CapRevTotJson
                {

                    public long Revenue { get; set; }
                    
                    public long Capital { get; set; }
                    
                    public long Total { get; set; }
                }
                /// <summary>
                /// Typed with the item class like AmountPaidPY below, while
                /// TotAmountAllowedApplication uses the total class.
                /// </summary>
                public CapRevTotJson AmountNotPaidPY { get; set; }
                public CapRevTotJson AmountPaidPY { get; set; }
                /// <summary>
                /// Has the same members and JSON keys as CapRevTotJson but is a separate type. JSON
                /// from either reads into the other, but references do not convert.
                /// </summary>
                public class CapRevTot2Json
                {

                    public long Revenue { get; set; }
                    
                    public long Capital { get; set; }
                    
                    public long Total { get; set; }
                }
                public CapRevTot2Json TotAmountAllowedApplication { get; set; }
            }
            /// <summary>
            /// Three long amounts, each always written with a default of 0.
            /// </summary>
            public class ScheduleIE_IJson
            {
                // FROM ITR Part B52(2)(a) AMOUNT RECEIVED DURING PREVIOUS YEAR
                
                public long TotRcptVoluntaryContr { get; set; }
                
                /// <summary>
                /// Declared without a comment of its own; it serializes under the key
                /// AppIncTwrdsObjInstn.
                /// </summary>
                public long AppIncTwrdsObjInstn { get; set; }
                
                /// <summary>
                /// A plain stored amount; nothing here relates it to the two amounts above.
                /// </summary>
                public long AccmltnOfInc { get; set; }

            }

            public partial class ScheduleIE_IIJson
            {
                
                /// <summary>
                /// Same three amounts as ScheduleIE_IJson, but this class is partial and adds
                /// income strings.
                /// </summary>
                public long TotRcptVoluntaryContr { get; set; }
                
                /// <summary>
                /// Always written; defaults to 0 when unset.
                /// </summary>
                public long AppIncTwrdsObjInstn { get; set; }
                
                /// <summary>
                /// Like the others, a long that cannot be null and always appears in the output.
                /// </summary>
                public long AccmltnOfInc { get; set; }
                
                /// <summary>
                /// Has no ShouldSerialize method, so it is written even when null under default
                /// settings.
                /// </summary>
                public string AnyIncomeTaxable { get; set; }
                /// <summary>
                /// Pairs with HPIncome by name; null or "" leaves that key out.
                /// </summary>
                public bool ShouldSerializeHPIncome()
                {
                    if (string.IsNullOrEmpty(HPIncome)) return false; else return true;
                }
                /// <summary>
                /// Pairs with BPIncome by name; null or "" leaves that key out.
                /// </summary>
                public bool ShouldSerializeBPIncome()
                {
                    if (string.IsNullOrEmpty(BPIncome)) return false; else return true;
                }
                
                /// <summary>
                /// Its emptiness check is the method declared above it, which works despite the
                /// ordering because Newtonsoft matches by name.
                /// </summary>
                public string HPIncome { get; set; }
                
                /// <summary>
                /// Omitted from the output when null or "", through ShouldSerializeBPIncome.
                /// </summary>
                public string BPIncome { get; set; }
                
                /// <summary>
                /// Unlike HPIncome and BPIncome, CGIncome has no ShouldSerialize method, so an
                /// empty or null value is still written.
                /// </summary>
                public string CGIncome { get; set; }
            }
            #endregion
        }

        #endregion
    }
}
