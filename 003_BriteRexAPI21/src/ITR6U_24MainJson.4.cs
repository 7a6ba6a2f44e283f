namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            #region PART_A BS

            /// <summary>
            /// Class for Balance Sheet as per Indian Accounting Standards
            /// </summary>
            public partial class PARTA_BSIndASJSon
            {

                /// <summary>
                /// Class to hold Equity and Liabilities as per Indian AS
                /// </summary>
                public partial class EquityAndLiablitiesIAS
                {

                    /// <summary>
                    /// Class for Liabilities
                    /// </summary>
                    public partial class LiabilitiesIAS
                    {


                        /// <summary>
                        /// Class for Current Liabilities
                        /// </summary>
                        public partial class CurrentLiabilitiesIAS
                        {

                            /// <summary>
                            /// Other Financial Liabilities
                            /// </summary>
                            public partial class OthFinancialLiabilitiesIAS
                            {


                                /// <summary>
                                /// Other Payables
                                /// </summary>
                                public partial class OthPayablesIAS
                                {
                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Other Current Liabilities
                            /// </summary>
                            public class OtherCuurLiabilitiesIAS
                            {
                                /// <summary>
                                /// Revenue received in advance
                                /// </summary>
                                public long RevenueRecvdAdvance { get; set; }


                                /// <summary>
                                /// Other advance
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OtherAdvanceIAS> OtherAdvance { get; set; }


                                /// <summary>
                                /// OthersAdv Total
                                /// </summary>
                                public long OthersAdvTotal { get; set; }


                                /// <summary>
                                /// Others
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersIAS> Others { get; set; }


                                /// <summary>
                                /// Others Total
                                /// </summary>
                                public long OthersTotal { get; set; }

                                /// <summary>
                                /// Total for Other Current Liabilities
                                /// </summary>
                                public long TotalOthCurrLiab { get; set; }

                                /// <summary>
                                /// Others
                                /// </summary>
                                public class OthersIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }

                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }

                                /// <summary>
                                /// Other Advance
                                /// </summary>
                                public class OtherAdvanceIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }
                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Class for Provosions
                            /// </summary>
                            public class ProvosionsIAS
                            {
                                /// <summary>
                                /// Provosion for Empolyee Benefits
                                /// </summary>
                                public long ProvosionEmpBenft { get; set; }


                                /// <summary>
                                /// Others Provisions
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersProvisionsIAS> OthersProvisions { get; set; }


                                /// <summary>
                                /// Others Total
                                /// </summary>
                                public long OthersTotal { get; set; }

                                /// <summary>
                                /// Total for Provosions
                                /// </summary>
                                public long TotalProvosions { get; set; }
                                /// <summary>
                                /// OthersProvisions
                                /// </summary>
                                public class OthersProvisionsIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }
                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }

                                }
                            }

                        }
                    }

                }

                /// <summary>
                /// Class for Assets as per Indian AS
                /// </summary>
                public class AssetsIAS
                {
                    /// <summary>
                    /// Non Current Assets
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }


                    /// <summary>
                    /// Current Assets
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }

                    /// <summary>
                    /// Non Current Assets
                    /// </summary>
                    public class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// Property, Plant and Equipment
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }

                        /// <summary>
                        /// Property Plant Equip
                        /// </summary>
                        public class PropertyPlantEquipIAS
                        {
                            /// <summary>
                            /// Gross Block
                            /// </summary>
                            public long GrossBlock { get; set; }

                            /// <summary>
                            /// Depreciation
                            /// </summary>
                            public long Depreciation { get; set; }

                            /// <summary>
                            /// Impairment Losses
                            /// </summary>
                            public long ImpairmentLosses { get; set; }

                            /// <summary>
                            /// Net Block
                            /// </summary>
                            public long NetBlock { get; set; }

                            /// <summary>
                            /// Capital Work In Progress
                            /// </summary>
                            public long CapWrkProg { get; set; }

                            /// <summary>
                            /// Investment Properties-Gross Block
                            /// </summary>
                            public long InvstPropGrossBlock { get; set; }

                            /// <summary>
                            /// Investment Properties-Depreciation
                            /// </summary>
                            public long InvstPropDepreciation { get; set; }

                            /// <summary>
                            /// Investment Properties-Impairment Losses
                            /// </summary>
                            public long InvstPropImprLosses { get; set; }

                            /// <summary>
                            /// Investment Properties-Net Block
                            /// </summary>
                            public long InvstPropNetBlock { get; set; }

                            /// <summary>
                            /// Goodwill-Gross Block
                            /// </summary>
                            public long GoodWlGrossBlock { get; set; }

                            /// <summary>
                            /// Goodwill-Impairment Losses
                            /// </summary>
                            public long GoodWlImprLosses { get; set; }

                            /// <summary>
                            /// Goodwill-Net Block
                            /// </summary>
                            public long GoodWlNetBlock { get; set; }

                            /// <summary>
                            /// Other Intangible Assets-Gross Block
                            /// </summary>
                            public long OthIntAstGrossBlock { get; set; }

                            /// <summary>
                            /// Other Intangible Assets-Amortisation
                            /// </summary>
                            public long OthIntAstAmortisation { get; set; }

                            /// <summary>
                            /// Other Intangible Assets-Impairment
                            /// </summary>
                            public long OthIntAstImprLosses { get; set; }

                            /// <summary>
                            /// Other Intangible Assets-Net Block
                            /// </summary>
                            public long OthIntAstNetBlock { get; set; }

                            /// <summary>
                            /// Intangible under development
                            /// </summary>
                            public long IntAstUndrDevlpmnt { get; set; }

                            /// <summary>
                            /// Biological Asset-Gross Block
                            /// </summary>
                            public long BioAstGrossBlock { get; set; }

                            /// <summary>
                            /// Biological Asset-Impairment Losses
                            /// </summary>
                            public long BioAstImprLosses { get; set; }

                            /// <summary>
                            /// Biological Asset-Net Block(Net of Impairment)
                            /// </summary>
                            public long BioAstNetBlock { get; set; }

                            /// <summary>
                            /// Financial Assets
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }

                            /// <summary>
                            /// Financial Assets
                            /// </summary>
                            public class FinancialAssetsIAS
                            {
                                /// <summary>
                                /// Investments
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public InvestmentsIAS Investments { get; set; }

                                /// <summary>
                                /// Trade Receivables as per Indian AS
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public TradeReceivablesIAS TradeReceivables { get; set; }


                                /// <summary>
                                /// Loans as per Indian AS
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public LoansIAS Loans { get; set; }


                                /// <summary>
                                /// Other Finacial Assets
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }


                                /// <summary>
                                /// Other Non Current Assets
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }


                                /// <summary>
                                /// Total Non Current Assets
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; }


                                /// <summary>
                                /// Investments
                                /// </summary>
                                public class InvestmentsIAS
                                {
                                    /// <summary>
                                    /// Investments Listed Equities
                                    /// </summary>
                                    public long ListedEquities { get; set; }


                                    /// <summary>
                                    /// Investments Unlisted equities
                                    /// </summary>
                                    public long UnListedEquities { get; set; }


                                    /// <summary>
                                    /// Total investments of Equities
                                    /// </summary>
                                    public long Total { get; set; }


                                    /// <summary>
                                    /// Investment in preference shares
                                    /// </summary>
                                    public long InvstPrfShares { get; set; }


                                    /// <summary>
                                    /// Investment in government or trust securities
                                    /// </summary>
                                    public long InvstGovtTrust { get; set; }


                                    /// <summary>
                                    /// Investment in debentures or bonds
                                    /// </summary>
                                    public long InvstInDebenture { get; set; }


                                    /// <summary>
                                    /// Investment in mutual funds
                                    /// </summary>
                                    public long InvstInMutualFunds { get; set; }


                                    /// <summary>
                                    /// Investments in partnership firm or LLPs
                                    /// </summary>
                                    public long InvstInPartnershpFirm { get; set; }


                                    /// <summary>
                                    /// Other Investment
                                    /// </summary>
                                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                    public System.Collections.Generic.List<OtherInvestmentIAS> OtherInvestment { get; set; }


                                    /// <summary>
                                    /// Others Total
                                    /// </summary>
                                    public long OthersTotal { get; set; }


                                    /// <summary>
                                    /// Total non current Investment
                                    /// </summary>
                                    public long TotalNonCurrentInvst { get; set; }


                                    /// <summary>
                                    /// Other Investment
                                    /// </summary>
                                    public class OtherInvestmentIAS
                                    {
                                        /// <summary>
                                        /// OthersDesc
                                        /// </summary>
                                        public string OthersDesc { get; set; }
                                        /// <summary>
                                        /// OthersAmount
                                        /// </summary>
                                        public long OthersAmount { get; set; }
                                    }
                                }

                                /// <summary>
                                /// Trade Receivables Indian AS
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    /// <summary>
                                    /// Secured,considered good
                                    /// </summary>
                                    public long SecuredConsGoods { get; set; }


                                    /// <summary>
                                    /// Unsecured, considered good
                                    /// </summary>
                                    public long UnSecuredConsGoods { get; set; }


                                    /// <summary>
                                    /// Doubtful
                                    /// </summary>
                                    public long Doubtful { get; set; }


                                    /// <summary>
                                    /// Total Trade Receivables
                                    /// </summary>
                                    public long TotalTradeReceivbls { get; set; }
                                }

                                /// <summary>
                                /// Loans IAS
                                /// </summary>
                                public class LoansIAS
                                {
                                    /// <summary>
                                    /// Security Deposits
                                    /// </summary>
                                    public long SecurityDepsts { get; set; }


                                    /// <summary>
                                    /// Loans to Related Parties
                                    /// </summary>
                                    public long LoansRltdParties { get; set; }


                                    /// <summary>
                                    /// Other Loans
                                    /// </summary>
                                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                    public System.Collections.Generic.List<OtherLoansIAS> OtherLoans { get; set; }

                                    /// <summary>
                                    /// Others Total
                                    /// </summary>
                                    public long OthersTotal { get; set; }

                                    /// <summary>
                                    /// Total Loans
                                    /// </summary>
                                    public long TotalLoans { get; set; }

                                    /// <summary>
                                    /// Loans for business purpose
                                    /// </summary>
                                    public long LoansBPPurpose { get; set; }

                                    /// <summary>
                                    /// Loans given for purpose other than business purpose
                                    /// </summary>
                                    public long LoansNotBPPurpose { get; set; }

                                    /// <summary>
                                    /// Loans or Advances to shareholders
                                    /// </summary>
                                    public long LoansToShrHolders { get; set; }


                                    /// <summary>
                                    /// Other Loans
                                    /// </summary>
                                    public class OtherLoansIAS
                                    {
                                        /// <summary>
                                        /// OthersDesc
                                        /// </summary>
                                        public string OthersDesc { get; set; }

                                        /// <summary>
                                        /// OthersAmount
                                        /// </summary>
                                        public long OthersAmount { get; set; }
                                    }
                                }

                                /// <summary>
                                /// Other Finacial Assets
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {
                                    /// <summary>
                                    /// Bank deposits with more than 12 months maturity
                                    /// </summary>
                                    public long BankDeposits { get; set; }


                                    /// <summary>
                                    /// Other Deposits
                                    /// </summary>
                                    public long OtherDeposits { get; set; }


                                    /// <summary>
                                    /// Total Other Finacial Assets
                                    /// </summary>
                                    public long TotalOthFinancialAsst { get; set; }

                                    /// <summary>
                                    /// Deferred Tax Assets
                                    /// </summary>
                                    public long DefrdTaxAsst { get; set; }
                                }

                                /// <summary>
                                /// Other Non Current Assets
                                /// </summary>
                                public class OtherNonCurrentAssetsIAS
                                {
                                    /// <summary>
                                    /// Capital Advances
                                    /// </summary>
                                    public long CapitalAdvanc { get; set; }


                                    /// <summary>
                                    /// Advances other than Capital Advances
                                    /// </summary>
                                    public long AdvancOthCapital { get; set; }


                                    /// <summary>
                                    /// Other Non Current Assets
                                    /// </summary>
                                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                    public System.Collections.Generic.List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }


                                    /// <summary>
                                    /// Others Total
                                    /// </summary>
                                    public long OthersTotal { get; set; }


                                    /// <summary>
                                    /// Total Non Current Assets
                                    /// </summary>
                                    public long TotalNonCurrAsst { get; set; }


                                    /// <summary>
                                    /// Non Current Assets Due from Share Holder
                                    /// </summary>
                                    public long NonCurrAsstDueShrHldr { get; set; }


                                    /// <summary>
                                    /// Other Non Current Assets
                                    /// </summary>
                                    public class OtherNonCurrAsstIAS
                                    {
                                        /// <summary>
                                        /// OthersDesc
                                        /// </summary>
                                        public string OthersDesc { get; set; }
                                        /// <summary>
                                        /// OthersAmount
                                        /// </summary>
                                        public long OthersAmount { get; set; }
                                    }
                                }
                            }
                        }
                    }

                    /// <summary>
                    /// Current Assets
                    /// </summary>
                    public class CurrentAssetsIAS
                    {
                        /// <summary>
                        /// Inventories
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }


                        /// <summary>
                        /// Financial Assets
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }


                        /// <summary>
                        /// Inventories
                        /// </summary>
                        public class InventoriesIAS
                        {
                            /// <summary>
                            /// Raw materials
                            /// </summary>
                            public long RawMaterials { get; set; }


                            /// <summary>
                            /// Work-in-Progress
                            /// </summary>
                            public long WorkInProgress { get; set; }


                            /// <summary>
                            /// Finished goods
                            /// </summary>
                            public long FinishedGoods { get; set; }


                            /// <summary>
                            /// Stock-in-trade
                            /// </summary>
                            public long StockInTrade { get; set; }


                            /// <summary>
                            /// Stores and spares
                            /// </summary>
                            public long StoresSpares { get; set; }


                            /// <summary>
                            /// Loose tools
                            /// </summary>
                            public long LooseTools { get; set; }


                            /// <summary>
                            /// Others Inventories
                            /// </summary>
                            public long Others { get; set; }


                            /// <summary>
                            /// Total Inventory
                            /// </summary>
                            public long TotalInventories { get; set; }

                        }

                        /// <summary>
                        /// Financial Assets
                        /// </summary>
                        public class FinancialAssetsIAS
                        {
                            /// <summary>
                            /// Investments
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public InvestmentsIAS Investments { get; set; }


                            /// <summary>
                            /// Trade Receivables
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public TradeReceivablesIAS TradeReceivables { get; set; }


                            /// <summary>
                            /// Cash and Cash Equivalents
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public CashEquivalentsIAS CashEquivalents { get; set; }


                            /// <summary>
                            /// Loans
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public LoansIAS Loans { get; set; }


                            /// <summary>
                            /// Other Financial Assets
                            /// </summary>
                            public long OtherFinancialAsst { get; set; }


                            /// <summary>
                            /// Total Financial Assets
                            /// </summary>
                            public long TotalFinancialAsst { get; set; }


                            /// <summary>
                            /// Tax Assets(Current)
                            /// </summary>
                            public long CurrentTaxAsst { get; set; }


                            /// <summary>
                            /// Other Current Assets
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }


                            /// <summary>
                            /// Investments
                            /// </summary>
                            public class InvestmentsIAS
                            {
                                /// <summary>
                                /// Listed equities
                                /// </summary>
                                public long ListedEquities { get; set; }


                                /// <summary>
                                /// Unlisted equities
                                /// </summary>
                                public long UnListedEquities { get; set; }


                                /// <summary>
                                /// Total
                                /// </summary>
                                public long Total { get; set; }


                                /// <summary>
                                /// Investment in preference shares
                                /// </summary>
                                public long InvstPrfShares { get; set; }


                                /// <summary>
                                /// Investment in government or trust securities
                                /// </summary>
                                public long InvstGovtTrust { get; set; }


                                /// <summary>
                                /// Investment in debentures or bonds
                                /// </summary>
                                public long InvstInDebenture { get; set; }


                                /// <summary>
                                /// Investment in mutual funds
                                /// </summary>
                                public long InvstInMutualFunds { get; set; }


                                /// <summary>
                                /// Investment in partnership firm or LLPs
                                /// </summary>
                                public long InvstInPartnershpFirm { get; set; }


                                /// <summary>
                                /// Other Investment
                                /// </summary>
                                public long OtherInvestment { get; set; }


                                /// <summary>
                                /// Total Current Investment
                                /// </summary>
                                public long TotalCurrentInvst { get; set; }
                            }

                            /// <summary>
                            /// Trade Receivables as per Indian AS
                            /// </summary>
                            public class TradeReceivablesIAS
                            {
                                /// <summary>
                                /// Secured,considered good
                                /// </summary>
                                public long SecuredConsGoods { get; set; }


                                /// <summary>
                                /// Unsecured, considered good
                                /// </summary>
                                public long UnSecuredConsGoods { get; set; }


                                /// <summary>
                                /// Doubtful
                                /// </summary>
                                public long Doubtful { get; set; }


                                /// <summary>
                                /// Total Trade Receivables
                                /// </summary>
                                public long TotalTradeReceivbls { get; set; }
                            }

                            /// <summary>
                            /// Cash and Cash Equivalents as per Indian AS
                            /// </summary>
                            public class CashEquivalentsIAS
                            {
                                /// <summary>
                                /// Balance with Banks
                                /// </summary>
                                public long BalancesWithBanks { get; set; }


                                /// <summary>
                                /// Cheques, drafts in hand
                                /// </summary>
                                public long ChequeDraftsInHand { get; set; }


                                /// <summary>
                                /// Cash in hand
                                /// </summary>
                                public long CashOnHand { get; set; }


                                /// <summary>
                                /// Other Cash Details as per Indian AS
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OtherCashDtlsIAS> OtherCashDtls { get; set; }

                                /// <summary>
                                /// Others Total
                                /// </summary>
                                public long OthersTotal { get; set; }


                                /// <summary>
                                /// Total Cash and Cash Equivalents
                                /// </summary>
                                public long TotalCashEquivalents { get; set; }

                                /// <summary>
                                /// Bank Balance Other
                                /// </summary>
                                public long BankBalanceOther { get; set; }

                                /// <summary>
                                /// Other Cash Details as per Indian AS
                                /// </summary>
                                public class OtherCashDtlsIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }

                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Loans
                            /// </summary>
                            public class LoansIAS
                            {
                                /// <summary>
                                /// Security Deposits
                                /// </summary>
                                public long SecurityDepsts { get; set; }


                                /// <summary>
                                /// Loans to Related Parties
                                /// </summary>
                                public long LoansRltdParties { get; set; }


                                /// <summary>
                                /// Other Loans
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OtherLoansIAS> OtherLoans { get; set; }

                                /// <summary>
                                /// Others Total
                                /// </summary>
                                public long OthersTotal { get; set; }

                                /// <summary>
                                /// Total Loans
                                /// </summary>
                                public long TotalLoans { get; set; }

                                /// <summary>
                                /// Loans for business purpose
                                /// </summary>
                                public long LoansBPPurpose { get; set; }

                                /// <summary>
                                /// Loans given for purpose other than business purpose
                                /// </summary>
                                public long LoansNotBPPurpose { get; set; }

                                /// <summary>
                                /// Loans or Advances to shareholders
                                /// </summary>
                                public long LoansToShrHolders { get; set; }

                                /// <summary>
                                /// Other Loans
                                /// </summary>
                                public class OtherLoansIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }


                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }
                            }

                            public class OtherCurrentAssetsIAS
                            {
                                /// <summary>
                                /// Advances other than Capital Advances
                                /// </summary>
                                public long AdvancOthCapital { get; set; }

                                /// <summary>
                                /// Others Current Assets
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }

                                /// <summary>
                                /// Others Total
                                /// </summary>
                                public long OthersTotal { get; set; }

                                /// <summary>
                                /// Total Other Current Assets
                                /// </summary>
                                public long TotalOthCurrentAsst { get; set; }

                                /// <summary>
                                /// Total Current Assets
                                /// </summary>
                                public long TotalCurrAsst { get; set; }

                                /// <summary>
                                /// One described line under other current assets, paired as
                                /// OthersDesc and OthersAmount in the same way as the other
                                /// "Others" entries in this file. OthersDesc has no null handling
                                /// of its own, so a null description is written as a JSON null
                                /// rather than left out. OthersAmount is a long, so it always
                                /// appears and defaults to 0. Nothing here rejects duplicate
                                /// descriptions or checks the sign of the amount. If the amounts
                                /// are summed into the parent's OthersTotal, that sum happens
                                /// outside this class. For example, two entries of 1200 and 800
                                /// call for an OthersTotal of 2000, set by the caller.
                                /// </summary>
                                public class OthersCurrentAsstsIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }


                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }
                            }
                        }
                    }
                }
            }

            #endregion

            #region Manufacturing Account

            /// <summary>
            /// Manufacturing Account
            /// </summary>
            public class ManufacturingAccountJSon
            {
                /// <summary>
                /// Opening Inventory
                /// </summary>
                public OpeningInventoryJSon OpeningInventory { get; set; }


                /// <summary>
                /// Closing Stock
                /// </summary>
                public ClosingStockJSon ClosingStock { get; set; }


                /// <summary>
                /// Cost Of Goods Producd
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }

            }

            /// <summary>
            /// Opening Inventory
            /// </summary>
            public class OpeningInventoryJSon
            {
                /// <summary>
                /// Opening Stock-Raw material
                /// </summary>
                public long OpngStckRawMat { get; set; }


                /// <summary>
                /// Opening Stock-WIP
                /// </summary>
                public long OpngStckWrkinPrgrs { get; set; }


                /// <summary>
                /// Opening Inventory-Total
                /// </summary>
                public long OpngInvntryTotal { get; set; }


                /// <summary>
                /// Purchases
                /// </summary>
                public long Purchases { get; set; }


                /// <summary>
                /// Direct Wages
                /// </summary>
                public long DirectWages { get; set; }


                /// <summary>
                /// Direct Expenses
                /// </summary>
                public long DirectExpenses { get; set; }


                /// <summary>
                /// Carriage Inward
                /// </summary>
                public long CarriageInward { get; set; }


                /// <summary>
                /// Power And Fuel
                /// </summary>
                public long PowerAndFuel { get; set; }


                /// <summary>
                /// Other revenue expenses(specify nature)
                /// </summary>
                public long OthDirectExpenses { get; set; }


                /// <summary>
                /// Indirect Wages
                /// </summary>
                public long IndirectWages { get; set; }


                /// <summary>
                /// Factory Rent and rates
                /// </summary>
                public long FactoryRentAndRates { get; set; }


                /// <summary>
                /// Factory Insurance
                /// </summary>
                public long FactoryInsurance { get; set; }


                /// <summary>
                /// Factory fuel and power
                /// </summary>
                public long FactoryFuelAndPower { get; set; }


                /// <summary>
                /// Factory general expenses
                /// </summary>
                public long FactoryGeneralExpenses { get; set; }


                /// <summary>
                /// Depreciation of factory, plant and machinery
                /// </summary>
                public long DeprctnOfFactoryMachinery { get; set; }


                /// <summary>
                /// Total Factory Overheads
                /// </summary>
                public long TotalFactoryOverheads { get; set; }


                /// <summary>
                /// Total Debts in Manufacturing Account
                /// </summary>
                public long TotalDebtsManfctrngAcc { get; set; }

            }

            /// <summary>
            /// Closing Stock
            /// </summary>
            public class ClosingStockJSon
            {
                /// <summary>
                /// Closing Stock Raw Material
                /// </summary>
                public long ClsngStckRawMaterial { get; set; }


                /// <summary>
                /// Closing Stock-Work in progress
                /// </summary>
                public long ClsngStckWrkInPrgrs { get; set; }


                /// <summary>
                /// Closing Stock-Total
                /// </summary>
                public long ClsngStckTotal { get; set; }
            }

            #endregion

            #region Trading Account

            /// <summary>
            /// Trading Account
            /// </summary>
            public class TradingAccountJSon
            {
                /// <summary>
                /// Sale Of Goods
                /// </summary>
                public long SaleOfGoods { get; set; }


                /// <summary>
                /// Sale Of Services
                /// </summary>
                public long SaleOfServices { get; set; }


                /// <summary>
                /// Other Operating Revenue Dtls
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public System.Collections.Generic.List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }


                /// <summary>
                /// Operating Revenue Total
                /// </summary>
                public long OperatingRevenueTotal { get; set; }


                /// <summary>
                /// Sales-Gross Receipts Total
                /// </summary>
                public long SalesGrossReceiptsTotal { get; set; }


                /// <summary>
                /// Gross receipt from profession
                /// </summary>
                public long GrossRcptFromProfession { get; set; }


                /// <summary>
                /// Excise, Customs and VAT
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                /// <summary>
                /// Total Revenue from Operations
                /// </summary>
                public long TotRevenueFrmOperations { get; set; }


                /// <summary>
                /// Closing Stock of Finished Stocks
                /// </summary>
                public long ClsngStckOfFinishedStcks { get; set; }


                /// <summary>
                /// Trading Account Total Credits
                /// </summary>
                public long TardingAccTotCred { get; set; }


                /// <summary>
                /// Opening Stock of Finished Stocks
                /// </summary>
                public long OpngStckOfFinishedStcks { get; set; }


                /// <summary>
                /// Purchases
                /// </summary>
                public long Purchases { get; set; }


                /// <summary>
                /// Direct Expenses
                /// </summary>
                public long DirectExpenses { get; set; }


                /// <summary>
                /// Carriage Inward
                /// </summary>
                public long CarriageInward { get; set; }


                /// <summary>
                /// Power And Fuel
                /// </summary>
                public long PowerAndFuel { get; set; }


                /// <summary>
                /// Total Other Direct Expenses
                /// </summary>
                public long TotOthDirectExpenses { get; set; }


                /// <summary>
                /// Other revenue expenses(specify nature)
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public System.Collections.Generic.List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

                /// <summary>
                /// Duty Tax and Payment
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }

                /// <summary>
                /// Cost of goods produced from manufacturing account
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }

                /// <summary>
                /// Gross profit from business and profession
                /// </summary>
                public long GrossProfitFrmBusProf { get; set; }

                /// <summary>
                /// Turnover of Intraday Trading
                /// </summary>
                public long IntradayTradingTurnOver { get; set; }

                /// <summary>
                /// Income from Intraday Trading
                /// </summary>
                public long IntradayTradingIncome { get; set; }

                /// <summary>
                /// Other Operating Revenue Dtls
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    /// <summary>
                    /// Operating Revenue Name
                    /// </summary>
                    public string OperatingRevenueName { get; set; }


                    /// <summary>
                    /// Operating Revenue Amount
                    /// </summary>
                    public long OperatingRevenueAmt { get; set; }
                }

                /// <summary>
                /// Other Direct Expenses
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    /// <summary>
                    /// Nature of direct expense
                    /// </summary>
                    public string NatureOfDirectExpense { get; set; }


                    /// <summary>
                    /// Amount
                    /// </summary>
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Duty Tax and Pay
                /// </summary>
                public class DutyTaxPayJSon
                {
                    /// <summary>
                    /// Excise Customs VAT
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }


            }

            #endregion

            /// <summary>
            /// Class for Profit n Loss PART A
            /// </summary>
            public class PARTA_PLJSon
            {

                /// <summary>
                /// Credits To PL
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }


                /// <summary>
                /// Debits To PL
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }


                /// <summary>
                /// Nature Of Business-44AE
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public System.Collections.Generic.List<NatOfBus44AEJson> NatOfBus44AE { get; set; }


                /// <summary>
                /// Goods Dtls-44AE
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public System.Collections.Generic.List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }


                /// <summary>
                /// Total Number Of Months
                /// </summary>
                public long TotalNumOfMonths { get; set; }


                /// <summary>
                /// Total Prsumptv Inc-Us44E-Goods
                /// </summary>
                public long TotalPrsumptvIncUs44EGoods { get; set; }


                /// <summary>
                /// Total Prsumptv Inc-Us44E
                /// </summary>
                public long TotalPrsumptvIncUs44E { get; set; }


                /// <summary>
                /// No Books Of Acc-PL Details(Sec 44AD)
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public System.Collections.Generic.List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }


                /// <summary>
                /// No Books Of Acc-PL(Sec 44AD)
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }

                /// <summary>
                /// Nature of Bus-44AE
                /// </summary>
                public class NatOfBus44AEJson
                {
                    /// <summary>
                    /// Nature Of Business 44AE
                    /// </summary>
                    public string NameOfBusiness { get; set; }


                    /// <summary>
                    /// Code-44AE
                    /// </summary>
                    public string CodeAE { get; set; }


                    /// <summary>
                    /// Description-44AE
                    /// </summary>
                    public string Description { get; set; }
                }

                /// <summary>
                /// Goods Dtls Us 44AE
                /// </summary>
                public class GoodsDtlsUs44AEJson
                {
                    /// <summary>
                    /// Registration No-Goods carriage
                    /// </summary>
                    public string RegNumberGoodsCarriage { get; set; }


                    /// <summary>
                    /// Owned/Leased/Hired
                    /// </summary>
                    public string OwnedLeasedHiredFlag { get; set; }


                    /// <summary>
                    /// Tonnage Capacity
                    /// </summary>
                    public long TonnageCapacity { get; set; }


                    /// <summary>
                    /// Holding Period(In Months)
                    /// </summary>
                    public long HoldingPeriod { get; set; }


                    /// <summary>
                    /// Presumptive Income
                    /// </summary>
                    public long PresumptiveIncome { get; set; }
                }

                /// <summary>
                /// No Books Of Acc-PL Details
                /// </summary>
                public class NoBooksOfAccPLDetailsJson
                {
                    /// <summary>
                    /// Section
                    /// </summary>
                    public string Section { get; set; }


                    /// <summary>
                    /// Gross Receipt
                    /// </summary>
                    public long GrossReceipt { get; set; }


                    /// <summary>
                    /// Net Profit
                    /// </summary>
                    public long NetProfit { get; set; }
                }

                /// <summary>
                /// No Books of AccPL
                /// </summary>
                public class NoBooksOfAccPLJson
                {
                    /// <summary>
                    /// Gross Receipt
                    /// </summary>
                    public long GrossReceipt { get; set; }


                    /// <summary>
                    /// Net Profit
                    /// </summary>
                    public long NetProfit { get; set; }
                }
            }

            /// <summary>
            /// Class for Credits To PL
            /// </summary>
            public class CreditsToPLJSon
            {
                /// <summary>
                /// Gross profit transferred from trading account
                /// </summary>
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }


                /// <summary>
                /// Other Income
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }

                /// <summary>
                /// Total Credits To PL
                /// </summary>
                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// Class for Other Income
            /// </summary>
            public partial class OthIncomeJSon
            {
                /// <summary>
                /// Rent
                /// </summary>
                public long RentInc { get; set; }


                /// <summary>
                /// Commission
                /// </summary>
                public long Comissions { get; set; }


                /// <summary>
                /// Dividend
                /// </summary>
                public long Dividends { get; set; }


                /// <summary>
                /// Interest
                /// </summary>
                public long InterestInc { get; set; }
            }
        }
    }
}
