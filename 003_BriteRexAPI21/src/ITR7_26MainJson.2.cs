using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    /// <summary>
    /// All types are nested inside ITR7_26MainJson and ITR7Json, so outside code must name them
    /// through those outer classes. Newtonsoft writes each public property under its own name, so
    /// renaming a property changes the output key.
    /// </summary>
    public partial class ITR7_26MainJson
    {
        /// <summary>
        /// Root level class contains only the ITR7PartAB.
        /// </summary>
        public partial class ITR7Json
        {
            /// <summary>
            /// Balance Sheet node. This node contains the Sources of Fund and the Application of Funds.
            /// </summary>
            public class PARTA_BSJson
            {
                #region Intialization Region of PARTA_BSJson
                /// <summary>
                /// SourcesOfFund node. This is of type SourcesOfFundJson which contains the details of all Sources Of Fund.
                /// </summary>
                public SourcesOfFundJson SourcesOfFund
                {
                    get; set;
                }

                /// <summary>
                /// ApplicationOfFunds node. This is of type ApplicationOfFundsJson which contains the details of all Application Of Funds.
                /// </summary>
                public ApplicationOfFundsJson ApplicationOfFunds
                {
                    get; set;
                }
                #endregion Intialization Region of PARTA_BSJson

                #region Inner classes of PARTA_BSJson
                /// <summary>
                /// This class contains the details of all Sources Of Fund.
                /// </summary>
                public class SourcesOfFundJson
                {
                    #region Intialization Region of SourcesOfFundJson
                    /// <summary>
                    /// OwnFund node. This is of type OwnFundJson which contains the details of all own funds. 
                    /// </summary>
                    public OwnFundJson OwnFund
                    {
                        get; set;
                    }

                    /// <summary>
                    /// LongTermBorrowings node. This is of type LongTermBorrowingsJson which contains the details of Long Term Borrowings adavcned. 
                    /// </summary>
                    public LongTermBorrowingsJson LongTermBorrowings
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Advances.
                    /// This is Auto Calculated.
                    /// </summary>
                    public long Advances
                    {
                        get; set;
                    }

                    /// <summary>
                    /// This is the total sources of fund total and is Auto Calculated.
                    /// </summary>
                    public long TotSourceFund
                    {
                        get; set;
                    }
                    #endregion Intialization Region of SourcesOfFundJson

                    #region Inner classes of SourcesOfFundJson
                    /// <summary>
                    /// This class contains the details of all Own Fund.
                    /// </summary>
                    public class OwnFundJson
                    {
                        /// <summary>
                        /// Corpus with respect to U/s 80-G(5)(vi)
                        /// </summary>
                        public long Corpus80G
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Other Corpus
                        /// </summary>
                        public long OtherCorpus
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Balance in accumulation account 
                        /// </summary>
                        public long AccumulatedInc
                        {
                            get; set;
                        }

                        /// <summary>
                        /// balance in accumulation account domplying 10(11)
                        /// </summary>
                        public long AccumulatedIncUS10_11
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Balance deemed as income
                        /// </summary>
                        public long BalDeemedInc
                        {
                            get; set;
                        }

                        /// <summary>
                        /// List for Other reserve
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List <OtherReserveAmountJson> OtherReserve
                        {
                            get;set;
                        }

                        /// <summary>
                        /// total of other reserves
                        /// </summary>
                        public long TotalOtherReserve
                        {
                            get;set;
                        }

                        /// <summary>
                        /// Total of total funds
                        /// </summary>
                        public long TotalFund
                        {
                            get;set;
                        }

                        /// <summary>
                        /// Inner class for Other Reserve
                        /// </summary>
                        public class OtherReserveAmountJson
                        {
                            /// <summary>
                            /// nature of Other Reserve
                            /// </summary>
                            public string Nature
                            {
                                get; set;
                            }

                            /// <summary>
                            /// amount of Other Reserve
                            /// </summary>
                            public long Amount
                            {
                                get; set;
                            }
                        }
                    }

                    /// <summary>
                    /// This class contains the details of Long Term Borrowings advanced.
                    /// </summary>
                    public class LongTermBorrowingsJson
                    {
                        /// <summary>
                        /// Secured advances Loans
                        /// </summary>
                        public long SecuredLoan
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Unsecured advances Loans
                        /// </summary>
                        public long UnSecuredLoan
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Total of Total Loan Funds
                        /// </summary>
                        public long TotalLoanFund
                        {
                            get; set;
                        }
                    }
                    #endregion Inner classes of SourcesOfFundJson
                }

                /// <summary>
                /// This class contains the details of all Application Of Funds.
                /// </summary>
                public class ApplicationOfFundsJson
                {
                    #region Intialization Region of ApplicationOfFundsJson
                    /// <summary>
                    /// FixedAsset node. This is of type FixedAssetJson which contains the details of first listed Fixed Assets. 
                    /// </summary>
                    public FixedAssetJson FixedAsset
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Node Investments
                    /// This is advanced as part-b17 item 2 (US(11)5 modes)
                    /// </summary>
                    public long Investements
                    {
                        get;set;
                    }

                    /// <summary>
                    /// CurrentAssetsLoanAdv node. This is of type CurrentAssetsLoanAdvJson which contains the details of Assets and Liabilitites of CurrentAssets and LoandAdvances. 
                    /// </summary>
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Accumulation balance in any other reserve. 
                    /// </summary>
                    public long AccBalAnyOthRes
                    {
                        get; set;
                    }

                    /// <summary>
                    /// This is Auto Calculated.
                    /// This is the total of Application of Funds total
                    /// </summary>
                    public long TotalApplicationOfFunds
                    {
                        get; set;
                    }
                    

                    /// <summary>
                    /// Purchased out of current received por previous year US 11(5)
                    /// </summary>
                    public long OutOf5InvModesUS11_5
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Purchased out of other sources
                    /// </summary>
                    public long OutOf5InvModesOthUS11_5
                    {
                        get; set;
                    }
                    #endregion Intialization Region of ApplicationOfFundsJson

                    #region Inner classes of ApplicationOfFundsJson
                    /// <summary>
                    /// This class contains the details of the first listed Fixed Assets.
                    /// </summary>
                    public class FixedAssetJson
                    {
                        /// <summary>
                        /// Auto Calculated.
                        /// This is the Gross Block
                        /// </summary>
                        public long GrossBlock
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Auto Calculated.
                        /// This is the Depreciation
                        /// </summary>
                        public long Depreciation
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Auto Calculated.
                        /// This is the Net Block
                        /// </summary>
                        public long NetBlock
                        {
                            get; set;
                        }
                    }

                    /// <summary>
                    /// This class contains the Assets and Liabilitites of CurrentAssets and LoandAdvances.
                    /// </summary>
                    public class CurrentAssetsLoanAdvJson
                    {
                        /// <summary>
                        /// This node includes 5 items,
                        /// 1. Inventory
                        /// 2. Sundry
                        /// 3. Cash and cash equivalent
                        /// 4. Other Curr Assets
                        /// 5. TotCurrAssets
                        /// This TotCurrAssets are auto calculated.
                        /// </summary>
                        public CurrentAssetsJson CurrentAssets
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Loans and advances
                        /// </summary>
                        public long LoansandAdvances
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Total of the CurrentAssets and Loansandadvances
                        /// </summary>
                        public long Total
                        {
                            get; set;
                        }

                        /// <summary>
                        /// This node includes 3 items,
                        /// 1. CurrLiability
                        /// 2. Provisions
                        /// This CurrLiability is Inner class includes,
                        ///     1. Sundry Creditors
                        ///     2. Other Payable
                        ///     3. TotalCurrLiabilitiesProviosions (Auto calculated)
                        /// 3. TotCurrLiabilitiesandprovisions (Auto Calculated)
                        /// </summary>
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Net current assets, calculated from
                        ///     1. Total 
                        ///     2. TotCurrLiabilitiesandprovisions
                        /// This is Auto calculated
                        /// </summary>
                        public long NetCurrAssets
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Inner Class for CurrLiabilitiesProviosions
                        /// </summary>
                        public class CurrLiabilitiesProviosionsJson
                        {
                            /// <summary>
                            /// This node includes 3 items,
                            /// 1. Sundry Creditors
                            /// 2. Other Payable
                            /// 3. TotalCurrLiabilitiesProviosions (Auto calculated)
                            /// </summary>
                            public CurrLiabilityJson CurrLiability
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Provisions for the area,
                            /// This is Auto calculated
                            /// </summary>
                            public long Provisions
                            {
                                get; set;
                            }
                            /// <summary>
                            /// Total of the sundry and Provison
                            /// This is Auto calculated
                            /// </summary>
                            public long TotCurrLiabilitiesandprovisions
                            {
                                get; set;
                            }

                            /// <summary>
                            /// This class and the one below share names with classes under
                            /// PARTA_BSJson.CurrentAssetsLoanAdvJson, but they are separate types.
                            /// </summary>
                            public class CurrLiabilityJson
                            {
                                /// <summary>
                                /// Amount for Sundry Creditors Provisions
                                /// </summary>
                                public long SundryCreditor
                                {
                                    get; set;
                                }
                                /// <summary>
                                /// Amount for Other Payable
                                /// </summary>
                                public long OtherPayable
                                {
                                    get; set;
                                }
                                /// <summary>
                                /// Total of the Curr Liabilitys & Provisions
                                /// This is Auto calculated
                                /// </summary>
                                public long TotalCurrLiabilitiesProviosions
                                {
                                    get; set;
                                }
                            }
                        }

                        /// <summary>
                        /// Inner Class for Current Assets
                        /// This node includes 5 items,
                        /// 1. Inventory
                        /// 2. Sundry
                        /// 3. Cash and cash equivalent
                        /// 4. Other Curr Assets
                        /// 5. TotCurrAssets
                        /// This TotCurrAssets are auto calculated.
                        /// </summary>
                        public class CurrentAssetsJson
                        {
                            /// <summary>
                            /// Inventory
                            /// </summary>
                            public long Inventory
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Sundry Debitors
                            /// </summary>
                            public long SundryDebtor
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Node for Cash and cash equivalent, consists of,
                            /// 1. BalWithBanks
                            /// 2. Others
                            /// 3. CashInHand
                            /// 4. TotCashNCashEquivalents
                            /// </summary>
                            public CashNCashEquivalentsJson CashNCashEquivalents
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Other Curr Assets
                            /// </summary>
                            public long OtherCurrAssets
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Total of Current Assets
                            /// This is Auto calculated
                            /// </summary>
                            public long TotCurrAssets
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Inner class, consists of Cash and cash equivalent, which contains,
                            /// 1. BalWithBanks
                            /// 2. CashInHand
                            /// 3. Others
                            /// 4. TotCashNCashEquivalents is Auto calculated
                            /// </summary>
                            public class CashNCashEquivalentsJson
                            {
                                /// <summary>
                                /// Balanace for Bank
                                /// </summary>
                                public long BalWithBanks
                                {
                                    get; set;
                                }
                                /// <summary>
                                /// Balance for Cash in Hand
                                /// </summary>
                                public long CashInHand
                                {
                                    get; set;
                                }
                                /// <summary>
                                /// Others 
                                /// </summary>
                                public long Others
                                {
                                    get; set;
                                }
                                /// <summary>
                                /// Sum up the above 3 items
                                /// This Calculated by Utility
                                /// </summary>
                                public long TotCashNCashEquivalents
                                {
                                    get; set;
                                }
                            }
                        }
                    }
                    #endregion Inner classes of ApplicationOfFundsJson
                }

                /// <summary>
                /// Current assets, loans and advances together with current liabilities and provisions.
                /// </summary>
                public class CurrentAssetsLoanAdvJson
                {
                    /// <summary>
                    /// Current assets node.
                    /// </summary>
                    public CurrentAssetsJson CurrentAssets
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Loans and advances
                    /// </summary>
                    public long LoansandAdvances
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total of current assets and loans and advances
                    /// </summary>
                    public long Total
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Current liabilities and provisions node.
                    /// </summary>
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Net current assets
                    /// This is Auto calculated
                    /// </summary>
                    public long NetCurrAssets
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Current liabilities and provisions.
                    /// </summary>
                    public class CurrLiabilitiesProviosionsJson
                    {
                        /// <summary>
                        /// Current liabilities node.
                        /// </summary>
                        public CurrLiabilityJson CurrLiability
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Provisions
                        /// </summary>
                        public long Provisions
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Total of current liabilities and provisions
                        /// This is Auto calculated
                        /// </summary>
                        public long TotCurrLiabilitiesandprovisions
                        {
                            get; set;
                        }

                        /// <summary>
                        /// This has the same members as the nested CurrLiabilityJson under
                        /// ApplicationOfFundsJson, but it is a different type and cannot be
                        /// assigned in its place.
                        /// </summary>
                        public class CurrLiabilityJson
                        {
                            /// <summary>
                            /// Sundry creditors
                            /// </summary>
                            public long SundryCreditor
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Other payables
                            /// </summary>
                            public long OtherPayable
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Total of current liabilities
                            /// This is Auto calculated
                            /// </summary>
                            public long TotalCurrLiabilitiesProviosions
                            {
                                get; set;
                            }
                        }
                    }

                    /// <summary>
                    /// Current assets.
                    /// </summary>
                    public class CurrentAssetsJson
                    {
                        /// <summary>
                        /// Inventory
                        /// </summary>
                        public long Inventory
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Sundry debtors
                        /// </summary>
                        public long SundryDebtor
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Other current assets
                        /// </summary>
                        public long OtherCurrAssets
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Total of current assets
                        /// This is Auto calculated
                        /// </summary>
                        public long TotCurrAssets
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Cash and cash equivalents node.
                        /// </summary>
                        public CashNCashEquivalentsJson CashNCashEquivalents
                        {
                            get; set;
                        }

                        /// <summary>
                        /// This has the same members as the other CashNCashEquivalentsJson, but it
                        /// is a distinct type.
                        /// </summary>
                        public class CashNCashEquivalentsJson
                        {
                            /// <summary>
                            /// Balance with banks
                            /// </summary>
                            public long BalWithBanks
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Cash in hand
                            /// </summary>
                            public long CashInHand
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Others
                            /// </summary>
                            public long Others
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Total of cash and cash equivalents
                            /// This is Auto calculated
                            /// </summary>
                            public long TotCashNCashEquivalents
                            {
                                get; set;
                            }
                        }
                    }
                }
                #endregion Inner classes of PARTA_BSJson
            }

            /// <summary>
            /// ScheduleR node. This node contains all the details of Schedule R which is Reconcilliation of Balance Sheet.
            /// </summary>
            public class ITRScheduleRJson
            {
                /// <summary>
                /// Reconcilliation for Closing balance as per the Income and expediture Schedule.
                /// This contains the differmental amount is added to the Closing balance as per the Income and expediture Schedule.
                /// </summary>
                public ReconcilliationElmntJson ClosngBalSchJ
                {
                    get;set;
                }

                /// <summary>
                /// This contains the reasons for the difference in the closing balances.
                /// </summary>
                public ReasonsOfDiffJson ReasonsOfDiff

                {
                    get;set;
                }

                /// <summary>
                /// This contains the differmental amount is added to Closing balance as per Balance Sheet.
                /// </summary>
                public ReconcilliationElmnt3Json ClosngBalBalSheet

                {
                    get; set;
                }

                /// <summary>
                /// The three Reconcilliation element classes have identical members but are
                /// separate types. Each property accepts only its declared one.
                /// </summary>
                public class ReconcilliationElmntJson
                {
                    /// <summary>
                    /// Like every long in this schedule, CorpOutOf80G2b is always written and
                    /// defaults to 0.
                    /// </summary>
                    public long CorpOutOf80G2b
                    {
                        get; set;
                    }
                    public long OthCorpReceived
                    {
                        get; set;
                    }
                    public long CorpOthThan
                    {
                        get; set;
                    }
                }

                public class ReasonsOfDiffJson
                {
                    /// <summary>
                    /// TotalReasonsOfDiff is stored as set and is not summed from PurchFixedAsset,
                    /// Depreciation and AnyOthReason. For example, those reasons at 100, -40 and 10
                    /// should give 70 for each column the caller fills.
                    /// </summary>
                    public ReconcilliationElmnt2Json TotalReasonsOfDiff
                    {
                        get; set;
                    }
                    public ReconcilliationElmnt2Json PurchFixedAsset
                    {
                        get; set;
                    }
                    public ReconcilliationElmnt2Json Depreciation
                    {
                        get; set;
                    }
                    public ReconcilliationElmnt2Json AnyOthReason
                    {
                        get; set;
                    }
                }

                public class ReconcilliationElmnt2Json
                {
                    public long CorpOutOf80G2b
                    {
                        get; set;
                    }
                    public long OthCorpReceived
                    {
                        get; set;
                    }
                    public long CorpOthThan
                    {
                        get; set;
                    }
                }

                public class ReconcilliationElmnt3Json
                {
                    public long CorpOutOf80G2b
                    {
                        get; set;
                    }
                    public long OthCorpReceived
                    {
                        get; set;
                    }
                    public long CorpOthThan
                    {
                        get; set;
                    }
                }
            }

            /// <summary>
            /// ScheduleVDA node. This node contains the details on Income Deemed to be Business or Capital Gains.
            /// </summary>
            public class ScheduleVDAJson
            {
                /// <summary>
                /// This node includes the details of the Income from Virtual Digital Asset transactions
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls
                {
                    get; set;
                }

                /// <summary>
                /// This is the total income from business.
                /// Trigger : Auto Calculate.
                /// </summary>
                public long TotIncBusiness
                {
                    get; set;
                }
                /// <summary>
                /// This is the total income from Capital Gains.
                /// Trigger : Auto Calculate.
                /// </summary>
                public long TotIncCapGain
                {
                    get; set;
                }

                /// <summary>
                /// The dates are plain strings with no format check. HeadUndIncTaxed has no
                /// ShouldSerialize method, so a null value is written as a JSON null.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Date of acquisition
                    /// Format "yyyy-MM-dd"
                    /// This is the of English format and the Utility will retain the same format.
                    /// </summary>
                    public string DateofAcquisition
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Date of transfer
                    /// Format "yyyy-MM-dd"
                    /// This is the of English format and the Utility will retain the same format.
                    /// </summary>
                    public string DateofTransfer
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Head under which income taxed
                    /// </summary>
                    public string HeadUndIncTaxed
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Acquisition cost
                    /// </summary>
                    public long AcquisitionCost
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Consideration received or accruing as a result of transfer
                    /// </summary>
                    public long ConsidReceived
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Income under the head
                    /// Trigger : Auto Calculate.
                    /// </summary>
                    public long IncomeFromVDA
                    {
                        get; set;
                    }
                }
            }

            /// <summary>
            /// SchedulePP node. This node contains the details on Section 13A of the Income-tax Act.
            /// </summary>
            public class SchedulePPJson
            {
                /// <summary>
                /// Eligibility to be assessed as pplitical partyu/s 29A or not
                /// </summary>
                public string RegisterUS29A
                {
                    get; set;
                }
                /// <summary>
                /// Newtonsoft.Json calls this method by naming convention (ShouldSerialize plus the
                /// property name). When it returns false, the RegisterUS29A key is left out of the
                /// output entirely. Both null and an empty string count as empty here, so setting
                /// "" has the same effect as never setting the value.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    // Whitespace-only text is not treated as empty by string.IsNullOrEmpty. A
                    // value of " " is still written out.
                    if (string.IsNullOrEmpty(RegisterUS29A)) return false;
                    else return true;
                }

                /// <summary>
                /// ECI registration Number
                /// </summary>
                public string RegisterNum
                {
                    get; set;
                }
                /// <summary>
                /// This follows the same convention as the other ShouldSerialize methods.
                /// RegisterNum is dropped from the JSON when it is null or "". If this method is
                /// renamed or the property is renamed without it, the key is always written,
                /// including as null.
                /// </summary>
                public bool ShouldSerializeRegisterNum()
                {
                    if (string.IsNullOrEmpty(RegisterNum)) return false;
                    else return true;
                }

                /// <summary>
                /// Date of Eligibility to be assessed as pplitical partyu/s 29A
                /// Format "yyyy-MM-dd"
                /// This is the of English format and the Utility will retain the same format.
                /// </summary>
                public string DateRegisterUS29A
                {
                    get; set;
                }
                /// <summary>
                /// The date is kept as a plain string, and nothing here checks the "yyyy-MM-dd"
                /// shape. This method only decides whether the key appears, which it does whenever
                /// the text is non-empty.
                /// </summary>
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(DateRegisterUS29A)) return false;
                    else return true;
                }

                /// <summary>
                /// Election Commisson recognized as PP under RPA, 1951
                /// </summary>
                public string RecognizedByECI
                {
                    get; set;
                }

                /// <summary>
                /// RecognizedByECI is omitted when null or empty. It is written as-is for any other
                /// text, because no allowed-value check happens here.
                /// </summary>
                public bool ShouldSerializeRecognizedByECI()
                {
                    if (string.IsNullOrEmpty(RecognizedByECI)) return false;
                    else return true;
                }

                /// <summary>
                /// Date of recognition
                /// Format "yyyy-MM-dd"
                /// This is the of English format and the Utility will retain the same format.
                /// </summary>
                public string DateOfRecognition
                {
                    get; set;
                }
                /// <summary>
                /// DateOfRecognition is omitted when null or empty. Any non-empty text, including a
                /// badly formatted date, is written unchanged.
                /// </summary>
                public bool ShouldSerializeDateOfRecognition()
                {
                    if (string.IsNullOrEmpty(DateOfRecognition)) return false;
                    else return true;
                }

                /// <summary>
                /// Maintain regular books of accounts and records
                /// </summary>
                public string BooksOfAccMaintained
                {
                    // BooksOfAccMaintained has no ShouldSerialize method. When it is null it is
                    // still written, as a JSON null, unlike the neighbouring string fields.
                    get; set;
                }

                /// <summary>
                /// Accounts audited by Chartered Accountant
                /// </summary>
                public string AccountsAudited
                {
                    get; set;
                }
                /// <summary>
                /// AccountsAudited is left out when null or empty. AuditDetailsSchPP is handled
                /// separately through NullValueHandling.Ignore, so the two can appear independently
                /// of each other.
                /// </summary>
                public bool ShouldSerializeAccountsAudited()
                {
                    if (string.IsNullOrEmpty(AccountsAudited)) return false;
                    else return true;
                }

                /// <summary>
                /// This node includes all the AuditDetails, 
                /// 1. DateOfAudit
                /// 2. AuditorName
                /// 3. AuditorMemNo
                /// 4. AudFrmName
                /// 5. AudFrmRegNo
                /// 6. AudFrmPAN
                /// 7. AudFrmAadhaar
                /// 8. AuditDate
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchPPJson AuditDetailsSchPP
                {
                    get; set;
                }
                /// <summary>
                /// None of these audit strings are omitted when empty. A null value becomes a JSON
                /// null and "" becomes "".
                /// </summary>
                public class AuditDetailsSchPPJson
                {
                    /// <summary>
                    /// Date of audit report as per law
                    /// Format "yyyy-MM-dd"
                    /// This is the of English format and the Utility will retain the same format.
                    /// </summary>
                    public string DateOfAudit
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Auditor's name (if individual)
                    /// </summary>
                    public string AuditorName
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Membership number
                    /// </summary>
                    public string AuditorMemNo
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Auditor's Firm Name
                    /// </summary>
                    public string AudFrmName
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Firm registration number
                    /// </summary>
                    public string AudFrmRegNo
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Auditor's PAN
                    /// </summary>
                    public string AudFrmPAN
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Auditor's Aadhaar Num
                    /// </summary>
                    public string AudFrmAadhaar
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Auditor's date of audit
                    /// Format "yyyy-MM-dd"
                    /// This is the of English format and the Utility will retain the same format.
                    /// </summary>
                    public string AuditDate
                    {
                        get; set;
                    }
                }

                /// <summary>
                /// Whether audit report was required as per section 29B
                /// </summary>
                public string ReportUs29
                {
                    get; set;
                }

                /// <summary>
                /// Whether audit report was required as per section 29B
                /// </summary>
                public bool ShouldSerializeReportUs29()
                {
                    if (string.IsNullOrEmpty(ReportUs29)) return false;
                    else return true;
                }

                /// <summary>
                /// Date of filing of audit report
                /// Format "yyyy-MM-dd"
                /// This is the of English format and the Utility will retain the same format.
                /// </summary>
                public string SubmissionDate
                {
                    get; set;
                }
                /// <summary>
                /// SubmissionDate is omitted when null or empty, with no check that the text is a
                /// date.
                /// </summary>
                public bool ShouldSerializeSubmissionDate()
                {
                    if (string.IsNullOrEmpty(SubmissionDate)) return false;
                    else return true;
                }

                /// <summary>
                /// Whether members of the party are required to make a voluntary contribution as per its constitution.
                /// </summary>
                public string VoluntaryContribution
                {
                    // VoluntaryContribution has no ShouldSerialize method. A null value is written
                    // as a JSON null.
                    get; set;
                }

                /// <summary>
                /// Whether it is claiming exemption of contribution received by it from a person by an
                /// electoral bond if the amount is not exceeding one thousand rupees or by an instrument of a
                /// value exceeding two thousand rupees by any banking channel from a person through an account
                /// payee cheque drawn on a bank or through an account payee bank draft or use of electronic clearing
                /// system through a bank account.
                /// </summary>
                public string VoluntaryContributionElecBond
                {
                    get; set;
                }

                /// <summary>
                /// VoluntaryContributionElecBond is omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeVoluntaryContributionElecBond()
                {
                    if (string.IsNullOrEmpty(VoluntaryContributionElecBond)) return false;
                    else return true;
                }

                /// <summary>
                /// Whether the donation received by it from a person by an electoral bond
                /// pursuant to the Electoral Bond Scheme, 2018 notified vide G.S.R. 194 (E) dated the 11th
                /// March, 2018, exceeds the amount specified under section 29C of the Representation
                /// of the People Act, 1951 (43 of 1951).
                /// </summary>
                public string DonExceElectoralBond
                {
                    get; set;
                }
                /// <summary>
                /// DonExceElectoralBond is omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeDonExceElectoralBond()
                {
                    if (string.IsNullOrEmpty(DonExceElectoralBond)) return false;
                    else return true;
                }

                /// <summary>
                /// Total Voluntary contribution received and can not be more than sum of below 4.
                /// </summary>
                public long TotVCReceived
                {
                    get;set;
                }

                /// <summary>
                /// Number of Donations, Voluntary Contribution upto twenty thousand rupees.
                /// </summary>
                public long AggregateVCUpto20000
                {
                    get; set;
                }

                /// <summary>
                /// Number of Donations, Voluntary Contribution more than twenty thousand rupees
                /// through Cash.
                /// </summary>
                public long AggregateVC2000Cash
                {
                    get; set;
                }

                /// <summary>
                /// Number of Donations, Voluntary Contribution more than twenty thousand rupees 
                /// through cheque or otherwise.
                /// </summary>
                public long AggregateVC2000OtherThanCash
                {
                    get; set;
                }

                /// <summary>
                /// Number of Donations, Voluntary Contribution more than twenty thousand rupees.
                /// </summary>
                public long AggregateVCMoreThan20000
                {
                    get; set;
                }
            }

            /// <summary>
            /// ScheduleET node. This node contains the details on Section 13A of the Income-tax Act.
            /// </summary>
            public class ScheduleETJson
            {
                /// <summary>
                /// Maintain regular books of accounts and records
                /// </summary>
                public string BooksOfAccMaintained
                {
                    get; set;
                }

                /// <summary>
                /// Members of the political party are required to make any voluntary contributions as per
                /// its constitution.
                /// </summary>
                public string VoluntaryContribution
                {
                    get; set;
                }

                /// <summary>
                /// Party maintains record of contributions received above twenty thousand rupees with PAN of the
                /// donor
                /// </summary>
                public string RecordsMaintainedWithPAN
                {
                    get; set;
                }

                /// <summary>
                /// Accounts audited by Chartered Accountant
                /// </summary>
                public string AccountsAudited
                {
                    get; set;
                }

                /// <summary>
                /// AuditReportDate
                /// Format "yyyy-MM-dd"
                /// This is the of English format and the Utility will retain the same format.
                /// </summary>
                public string AuditReportDate
                {
                    get; set;
                }

                /// <summary>
                /// AuditReportDate is the only string in ScheduleETJson that is omitted when null
                /// or empty. The other strings in this class are written as JSON null when unset.
                /// </summary>
                public bool ShouldSerializeAuditReportDate()
                {
                    if (string.IsNullOrEmpty(AuditReportDate)) return false;
                    else return true;
                }

                /// <summary>
                /// Whether the Audit Report filed as per rule 17CA - Yes/No
                /// </summary>
                public string ReportAsPerRule17CA
                {
                    get; set;
                }

                /// <summary>
                /// This contains the details of Nodes which are listed in the order,
                /// 1. OpeningBalance
                /// 2. VoluntaryContributionDuringYr
                /// 3. TotalAfterVoluntaryContribution
                /// 4. AmtDistToPoliticalParties
                /// 5. AmtSpentOnManagingAffairs
                /// 6. Total
                /// 7. TotAmtExeUndSec13B
                /// 8. ClosingBalance
                /// </summary>
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls
                {
                    get; set;
                }

                /// <summary>
                /// All eight amounts are longs and are always written, with 0 when unset. The
                /// totals are not computed by this class. They are stored exactly as the caller
                /// sets them, so they stay consistent only if the caller fills them in the listed
                /// order.
                /// </summary>
                public class VoluntaryContributionDtlsJson
                {
                    /// <summary>
                    /// Opening Balance
                    /// </summary>
                    public long OpeningBalance
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Voluntary contribution received during the year.
                    /// </summary>
                    public long VoluntaryContributionDuringYr
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total amount of Non Audited (Opening Balance + VoluntaryContributionDuringYr)
                    /// Calculated by Utility
                    /// </summary>
                    public long TotalAfterVoluntaryContribution
                    {
                        get; set;
                    }

                    /// <summary>
                    /// 20% for distribution of amount to the Political Pates.
                    /// </summary>
                    public long AmtDistToPoliticalParties
                    {
                        get; set;
                    }

                    /// <summary>
                    /// 5% for Amount for expenditure for managing the affairs of the political party.
                    /// </summary>
                    public long AmtSpentOnManagingAffairs
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Addition of AmtDistToPoliticalParties + AmtSpentOnManagingAffairs
                    /// This is Calculated by Utility
                    /// </summary>
                    public long Total
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total amount exempt under section 13B.
                    /// </summary>
                    public long TotAmtExeUndSec13B
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Closing Balance.
                    /// Calculated by Utility
                    /// ClosingBalance =  (TotalAfterVoluntaryContribution) - (Total + TotAmtExeUndSec13B)
                    /// </summary>
                    public long ClosingBalance
                    {
                        get; set;
                    }
                }
            }

            /// <summary>
            /// ScheduleVC node. This node contains the details on Voluntary contributions received by the political party
            /// during the previous year.
            /// </summary>
            public class ScheduleVCJson
            {
                /// <summary>
                /// Local Contribution.
                /// </summary>
                public LocalJson Local
                {
                    get; set;
                }

                /// <summary>
                /// Foreign Contribution.
                /// </summary>
                public ForeignJson Foreign
                {
                    get; set;
                }

                /// <summary>
                /// This is the Total Contribution.
                /// Trigger : Auto Calculated by Utility
                /// </summary>
                public long TotalContribution
                {
                    get; set;
                }

                /// <summary>
                /// Anonymous Donations.
                /// </summary>
                public AnonymousDonationsJson AnonymousDonations
                {
                    get; set;
                }

                public class LocalJson
                {
                    /// <summary>
                    /// Corpus Fund Donation
                    /// </summary>
                    public long CorpusFundDonation
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Corpus Fund Donation of 80G
                    /// </summary>
                    public long CorpusFundDonationUS80G2b
                    {
                        get; set;
                    }

                    /// <summary>
                    /// CorpusFund Donationother df other then 80G
                    /// </summary>
                    public long CorpusFundDonationOther80G2b
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Grants received from Government as specified in Part II of
                    /// Schedule E
                    /// </summary>
                    public long GrantsReceivedFormGovt
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Grant received from companies specified in section II
                    /// </summary>
                    public long GrantsReceivedFromCompanie
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Other Specific grants
                    /// </summary>
                    public long OtherSpecificGrants
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Other Donations
                    /// </summary>
                    public long OtherDonation
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total Other than corpus fund donation
                    /// </summary>
                    public long TotalOtherThanCorpusFund
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Voluntary Contributions
                    /// </summary>
                    public long VoluntaryContribution
                    {
                        get; set;
                    }
                }

                public class ForeignJson
                {
                    /// <summary>
                    /// Corpus Fund Donation
                    /// </summary>
                    public long CorpusFundDonation
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Corpus Fund Donation of 80G
                    /// </summary>
                    public long CorpusFundDonationUS80G2b
                    {
                        get; set;
                    }

                    /// <summary>
                    /// CorpusFund Donationother df other then 80G
                    /// </summary>
                    public long CorpusFundDonationOther80G2b
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Or other then Corpus Fund
                    /// </summary>
                    public long OtherThanCorpusFund
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Foreign Contribution
                    /// </summary>
                    public long ForeignContribution
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Purpose of Contribution
                    /// </summary>
                    public string PurposeOfContribution
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Only PurposeOfContribution is optional in ForeignJson. The long fields are
                    /// always written, while this string is left out when null or empty.
                    /// </summary>
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        if (string.IsNullOrEmpty(PurposeOfContribution)) return false;
                        else return true;
                    }
                }
                public class AnonymousDonationsJson
                {
                    /// <summary>
                    /// Aggregate value Anonymous Donations
                    /// </summary>
                    public long AggregateAnonymousDonations
                    {
                        get; set;
                    }

                    /// <summary>
                    /// This is the Total Donations Received
                    /// </summary>
                    public long TotalDonationsReceived
                    {
                        get; set;
                    }

                    /// <summary>
                    /// This Amount is the part of Total Donations Received
                    /// </summary>
                    public long AnonymousDonations115BBC
                    {
                        get; set;
                    }

                    /// <summary>
                    /// This Amount is the part of Total Donations Received
                    /// </summary>
                    public long AnonymousDonationsOthr115BBC
                    {
                        get; set;
                    }
                }
            }

            /// <summary>
            /// ScheduleAI node. This node contains the details of Aggregate Income.
            /// </summary>
            public class ScheduleAIJson
            {
                /// <summary>
                /// Receipts with respect to Main Objects
                /// </summary>
                public long RecptMainObj
                {
                    get; set;
                }

                /// <summary>
                /// Receipts from Incidental activities with respect to Objects
                /// </summary>
                public long RecptsIncidentalObj
                {
                    get; set;
                }

                /// <summary>
                /// Rental Income
                /// </summary>
                public long Rent
                {
                    get; set;
                }

                /// <summary>
                /// Commission
                /// </summary>
                public long Commission
                {
                    get; set;
                }

                /// <summary>
                /// Dividend Income
                /// </summary>
                public long DividendIncome
                {
                    get; set;
                }

                /// <summary>
                /// Interest Income
                /// </summary>
                public long InterestIncome
                {
                    get; set;
                }

                /// <summary>
                /// Agriculture Income
                /// </summary>
                public long AgricultureIncome
                {
                    get; set;
                }

                /// <summary>
                /// Net Vonsideration for Transfer of Capital Assets
                /// </summary>
                public long NetConsdrnTrnsfrCapAsst
                {
                    get; set;
                }

                /// <summary>
                /// Node Others
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc
                {
                    get; set;
                }

                /// <summary>
                /// Pass through income
                /// </summary>
                public long PassThroughIncome
                {
                    get; set;
                }

                /// <summary>
                /// Calculated Total of Other Incomes
                /// </summary>
                public long TotalofOtherIncomes
                {
                    get; set;
                }

                /// <summary>
                /// Calculated Total of Aggregate Incomes
                /// </summary>
                public long TotalofAggregateIncomes
                {
                    get; set;
                }

                /// <summary>
                /// Class for others
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// List for the OthNatOfInc
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls
                    {
                        get;set;
                    }

                    /// <summary>
                    /// Class for OthersIncDtlsJson
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        /// <summary>
                        /// Nature of other Income
                        /// </summary>
                        public string OthNatOfInc
                        {
                            get;set;
                        }

                        /// <summary>
                        /// Amount of Other Income
                        /// </summary>
                        public long OthAmount
                        {
                            get;set;
                        }
                    }

                }
            }
            
            /// <summary>
            /// ScheduleA node. This node contains the details of all the expenditures of the charitable institution.
            /// </summary>
            public class ScheduleAJson
            {
                /// <summary>
                /// Application Towards Charitable or Religious Purposes
                /// </summary>
                public AppTowExpTrstInstJson AppTowExpTrstInst
                {
                    get; set;
                }

                /// <summary>
                /// Expenditures that are not allowed for application
                /// </summary>
                public ExpNotAllowedApplicationJson ExpNotAllowedApplication
                {
                    get; set;
                }

                /// <summary>
                /// Source of Revenue or Capital Applied
                /// </summary>
                public SrcRevCapApplctnJson SrcRevCapApplctn
                {
                    get; set;
                }

                /// <summary>
                /// Total Application During the Year
                /// </summary>
                public CapRevTot2Json TotAmtAppDrngPrevYr
                {
                    get; set;
                }

                /// <summary>
                /// Accumulation
                /// </summary>
                public CapRevTotJson AmountNotPaidPY
                {
                    get; set;
                }

                /// <summary>
                /// Amount paid in subsequent year and hence to be deducted from the accumulation
                /// </summary>
                public CapRevTotJson AmountPaidPY
                {
                    get; set;
                }

                /// <summary>
                /// Total amount allowed on application
                /// </summary>
                public CapRevTot2Json TotAmountAllowedApplication
                {
                    get; set;
                }


                /// <summary>
                /// Class for AppTowExpTrstInstJson
                /// </summary>
                public class AppTowExpTrstInstJson
                {
                    /// <summary>
                    /// Amount applied towards Other than corpus
                    /// </summary>
                    public CapRevTotJson OtherThanCorpus
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Amount applied towards Other than corpus 85%
                    /// </summary>
                    public CapRevTotJson OtherThanCorpus85
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Religious
                    /// </summary>
                    public CapRevTotJson Religious
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Relief of Poor
                    /// </summary>
                    public CapRevTotJson ReliefOfPoor
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Educational Application
                    /// </summary>
                    public CapRevTotJson Educational
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Yoga
                    /// </summary>
                    public CapRevTotJson Yoga
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Medical Relief
                    /// </summary>
                    public CapRevTotJson MedicalRelief
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Preservation of Environment
                    /// </summary>
                    public CapRevTotJson PreservationOfEnvrmnt
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Preservation of Monuments etc.
                    /// </summary>
                    public CapRevTotJson PreservationOfMonumentsEtc
                    {
                        get; set;
                    }

                    /// <summary>
                    /// General Public Utility
                    /// </summary>
                    public CapRevTotJson GeneralPublicUtility
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Application that Cant Be Specifically Identified to any of the above object
                    /// </summary>
                    public CapRevTotJson AppCantBeSpecIdentAbov
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Cost of Acquiring New Asset
                    /// </summary>
                    public CapRevTotJson CostNewAssetUs11_1A
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total of all above
                    /// </summary>
                    public CapRevTot2Json TotalA1toA11
                    {
                        get; set;
                    }
                }

                /// <summary>
                /// Class for ExpNotAllowedApplicationJson
                /// </summary>
                public class ExpNotAllowedApplicationJson
                {
                    /// <summary>
                    /// Total expditures that are not allowed for application
                    /// </summary>
                    public CapRevTot2Json TotExpNotAllowedApplication
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Donation Towards Corpus fund
                    /// </summary>
                    public CapRevTotJson DonFormingPartCorpusFund
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Donations towards other then corpus fund specific to the trust
                    /// </summary>
                    public CapRevTotJson DonationTowardsOtherThanCorpus
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Donations that are not in the same object
                    /// </summary>
                    public CapRevTotJson DonationNotSameObject
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Donations are given to the entities other then the trust
                    /// </summary>
                    public CapRevTotJson DonationOtherThanTrust
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Applied out of india, approval obtained
                    /// </summary>
                    public CapRevTotJson ApplctnOutIndiaApprvlObtnd
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Applied out of india, approval not obtained
                    /// </summary>
                    public CapRevTotJson ApplctnOutIndiaApprvlNotObtnd
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Applied beyond the object
                    /// </summary>
                    public CapRevTotJson AppliedBeyondObject
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Any other disallowable expenditure
                    /// </summary>
                    public CapRevTotJson AnyOthrDisallowableExpenditure
                    {
                        get; set;
                    }


                }

                /// <summary>
                /// Class for SrcRevCapApplctnJson
                /// </summary>
                public class SrcRevCapApplctnJson
                {
                    /// <summary>
                    /// Total of source of Revenue or Capital Applied
                    /// </summary>
                    public CapRevTot2Json TotSrcRevCapApplctn
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Revenue derived from property held for charitable or religious purpose
                    /// </summary>
                    public CapRevTotJson IncDerFrmPrprty
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Income accumulated or set apart in the previous year(s) to the extent it is used during the PY
                    /// </summary>
                    public CapRevTotJson IncAccumulatedEarlierYr
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Income deemed to be applied u/s 11 during the previous year
                    /// </summary>
                    public CapRevTotJson IncDeemdPrcdngYr
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Amount of Revenue accumulated during earlier years upto 15% to the extent it is used during PY.
                    /// </summary>
                    public CapRevTotJson EarlierYrIncUpto15Per
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Corpus of the trust or institution
                    /// </summary>
                    public CapRevTotJson Corpus
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Borrowed Funds
                    /// </summary>
                    public CapRevTotJson BorrowedFund
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Node Others
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Class for Other Income
                    /// </summary>
                    public class OthersIncJson
                    {
                        /// <summary>
                        /// Calculated total of Capital and Revenue of other income
                        /// </summary>
                        public CapRevTotJson TotOthersInc
                        {
                            get; set;
                        }

                        /// <summary>
                        /// List for the OthNatOfInc
                        /// </summary>
                        public List<OthersIncDtlsJson> OthersIncDtls
                        {
                            get; set;
                        }

                        /// <summary>
                        /// Class for OthersIncDtlsJson
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// Nature of other Income
                            /// </summary>
                            public string OthNatOfInc
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Other Revenue amount
                            /// </summary>
                            public long OthRevAmount
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Other Capital amount
                            /// </summary>
                            public long OthCapAmount
                            {
                                get; set;
                            }
                        }

                    }
                }


                /// <summary>
                /// Revenue, Capital and Total amounts
                /// </summary>
                public class CapRevTotJson
                {
                    /// <summary>
                    /// Revenue
                    /// </summary>
                    public long Revenue
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Capital
                    /// </summary>
                    public long Capital
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total Auto Calculated Amount of Revenue and Capital Amount Fields
                    /// </summary>
                    public long Total
                    {
                        get; set;
                    }
                }

                /// <summary>
                /// Revenue, Capital and Total amounts
                /// </summary>
                public class CapRevTot2Json
                {
                    /// <summary>
                    /// Revenue
                    /// </summary>
                    public long Revenue
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Capital
                    /// </summary>
                    public long Capital
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total Auto Calculated Amount of Revenue and Capital Amount Fields
                    /// </summary>
                    public long Total
                    {
                        get; set;
                    }
                }
            }

            /// <summary>
            /// ScheduleIE_I node. This node contains the details of Income and Expediture - Schedule for the previous year.
            /// </summary>
            public class ScheduleIE_IJson
            {
                /// <summary>
                /// Total receipts by way of voluntary contributions.
                /// </summary>
                public long TotRcptVoluntaryContr
                {
                    get; set;
                }

                /// <summary>
                /// Income applied towards the objects of the institution.
                /// </summary>
                public long AppIncTwrdsObjInstn
                {
                    get; set;
                }

                /// <summary>
                /// Accumulation of income.
                /// </summary>
                public long AccmltnOfInc
                {
                    get; set;
                }
            }

            /// <summary>
            /// ScheduleIE_II node. This node contains the details of Income and Expediture - Schedule for the Current year.
            /// </summary>
            public class ScheduleIE_IIJson
            {
                /// <summary>
                /// Total receipts by way of voluntary contributions.
                /// </summary>
                public long TotRcptVoluntaryContr
                {
                    get; set;
                }

                /// <summary>
                /// Income applied towards the objects of the institution.
                /// </summary>
                public long AppIncTwrdsObjInstn
                {
                    get; set;
                }

                /// <summary>
                /// Accumulation of income.
                /// </summary>
                public long AccmltnOfInc
                {
                    get; set;
                }

                /// <summary>
                /// AnyIncomeTaxable has no ShouldSerialize method. It is always written, as a JSON
                /// null when unset, while the four income strings below are omitted when empty.
                /// </summary>
                public string AnyIncomeTaxable
                {
                    get;set;
                }

                public string HPIncome
                {
                    get; set;
                }

                /// <summary>
                /// HPIncome is omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeHPIncome()
                {
                    if (string.IsNullOrEmpty(HPIncome)) return false;
                    else return true;
                }

                public string BPIncome
                {
                    get; set;
                }

                /// <summary>
                /// BPIncome is omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeBPIncome()
                {
                    if (string.IsNullOrEmpty(BPIncome)) return false;
                    else return true;
                }

                public string CGIncome
                {
                    get; set;
                }

                /// <summary>
                /// CGIncome is omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeCGIncome()
                {
                    if (string.IsNullOrEmpty(CGIncome)) return false;
                    else return true;
                }

                public string OSIncome
                {
                    get; set;
                }

                /// <summary>
                /// OSIncome is omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeOSIncome()
                {
                    if (string.IsNullOrEmpty(OSIncome)) return false;
                    else return true;
                }
            }


            /// <summary>
            /// This class contains the Schedule IEIII for Registered Charitable Trust.
            /// </summary>
            public class ScheduleIE_IIIJson
            {
                /// <summary>
                /// This list contains the item IEIIIDtls of schedule to be furnished by Registered Charitable Trust.
                /// This consists of,
                /// 1. ObjectiveOfInstitution
                /// 2. FlatDoorBlockNumber
                /// 3. PremisesBuildingName
                /// 4. RoadStreetPostOffice
                /// 5. AreaLocality
                /// 6. TownCityDistrict
                /// 7. StateCode
                /// 8. PinCode
                /// 9. TotRcptVoluntaryContr
                /// 10. GovtGrants
                /// 11. AmountAppliedObj
                /// 12. BalanceAccumulated
                /// </summary>
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls
                {
                    get; set;
                }

                /// <summary>
                /// Inner class for ScheduleIEIII
                /// </summary>
                public class ScheduleIEIIIDtlsJson
                {
                    /// <summary>
                    /// Objective of the Institution
                    /// </summary>
                    public string ObjectiveOfInstitution
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Flat/Door/Block No
                    /// </summary>
                    public string FlatDoorBlockNumber
                    {
                        get; set;
                    }

                    /// <summary>
                    /// NAme of Premises / Building / Village
                    /// </summary>
                    public string PremisesBuildingName
                    {
                        get; set;
                    }

                    /// <summary>
                    /// PremisesBuildingName is left out when null or empty, while
                    /// FlatDoorBlockNumber, AreaLocality, TownCityDistrict and StateCode are always
                    /// written, as null when unset.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// RoadStreetPostOffice
                    /// </summary>
                    public string RoadStreetPostOffice
                    {
                        get; set;
                    }

                    /// <summary>
                    /// RoadStreetPostOffice is left out when null or empty.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// Area / Locality 
                    /// </summary>
                    public string AreaLocality
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Town / City / District
                    /// </summary>
                    public string TownCityDistrict
                    {
                        get; set;
                    }

                    /// <summary>
                    /// State Code
                    /// </summary>
                    public string StateCode
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Pin Code
                    /// </summary>
                    public long PinCode
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Total amount for Voluntary contribution
                    /// </summary>
                    public long TotRcptVoluntaryContr
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Govt Grants
                    /// </summary>
                    public long GovtGrants
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Amount Applied to objective 
                    /// </summary>
                    public long AmountAppliedObj
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Balance Accumulated during the year
                    /// </summary>
                    public long BalanceAccumulated
                    {
                        get; set;
                    }
                }
            }
        }
    }
}
