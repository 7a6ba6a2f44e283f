/*
 * Defines data-only classes that Newtonsoft.Json turns into a nested tax-return JSON document.
 * They cover current assets for a balance sheet whose classes end in IAS, the manufacturing and
 * trading accounts, and the profit-and-loss credits, debits, expense breakdowns, tax provisions
 * and appropriations. No class computes anything. Every total or result field, such as
 * TotalInventories, TotCreditsToPL, PBIDTA and PBT, is a settable Int64 that the caller must fill
 * in, because no field here is summed from the detail fields. Most nested objects and lists carry
 * NullValueHandling.Ignore, so they are left out when null. ShouldSerialize methods drop blank
 * strings and a zero pin code, so a caller controls which optional blocks appear by leaving them
 * unset.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;


namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {

            #region PARTA_BSIndASJSon

            public partial class PARTA_BSIndASJSon
            {
                public partial class AssetsIAS
                {
                    public partial class CurrentAssetsIAS
                    {
                        /// <summary>
                        /// Holds the inventory lines of current assets. TotalInventories is a
                        /// stored value, so nothing keeps it consistent with the seven amounts
                        /// above it when one of them changes.
                        /// </summary>
                        public class InventoriesIAS
                        {
                            /// <summary>
                            /// Amounts are whole Int64 values, so the caller must round any
                            /// fractional figure before assigning it. An unset amount is 0 and is
                            /// still written as 0 rather than left out.
                            /// </summary>
                            public Int64 RawMaterials { set; get; }
                            public Int64 WorkInProgress { set; get; }
                            public Int64 FinishedGoods { set; get; }
                            public Int64 StockInTrade { set; get; }
                            public Int64 StoresSpares { set; get; }
                            public Int64 LooseTools { set; get; }
                            public Int64 Others { set; get; }
                            public Int64 TotalInventories { set; get; }

                        }
                        /// <summary>
                        /// Holds the financial-asset part of current assets. Its four sub-blocks
                        /// are optional objects. OtherFinancialAsst, TotalFinancialAsst and
                        /// CurrentTaxAsst are plain amounts that are written even when zero.
                        /// </summary>
                        public class FinancialAssetsIAS
                        {
                            /// <summary>
                            /// Holds investment lines with two stored totals: Total follows the two
                            /// equity fields and TotalCurrentInvst follows the rest. Neither total
                            /// is computed here, so the caller must fill both.
                            /// </summary>
                            public class InvestmentsIAS
                            {
                                public Int64 ListedEquities { set; get; }
                                public Int64 UnListedEquities { set; get; }
                                public Int64 Total { set; get; }
                                public Int64 InvstPrfShares { set; get; }
                                public Int64 InvstGovtTrust { set; get; }
                                public Int64 InvstInDebenture { set; get; }
                                public Int64 InvstInMutualFunds { set; get; }
                                public Int64 InvstInPartnershpFirm { set; get; }
                                public Int64 OtherInvestment { set; get; }
                                public Int64 TotalCurrentInvst { set; get; }

                            }
                            /// <summary>
                            /// Holds receivables split into secured and unsecured amounts plus a
                            /// doubtful amount. TotalTradeReceivbls is assigned independently and
                            /// is not derived from those three.
                            /// </summary>
                            public class TradeReceivablesIAS
                            {
                                public Int64 SecuredConsGoods { set; get; }
                                public Int64 UnSecuredConsGoods { set; get; }
                                public Int64 Doubtful { set; get; }
                                public Int64 TotalTradeReceivbls { set; get; }

                            }
                            /// <summary>
                            /// Holds bank, cheque and cash balances plus a free-form list of other
                            /// cash items. OthersTotal is kept apart from OtherCashDtls and is not
                            /// recomputed from it. For example, two entries of 10 and 15 leave
                            /// OthersTotal at whatever was assigned until the caller sets it to 25.
                            /// </summary>
                            public class CashEquivalentsIAS
                            {
                                public Int64 BalancesWithBanks { set; get; }
                                public Int64 ChequeDraftsInHand { set; get; }
                                public Int64 CashOnHand { set; get; }
                                /// <summary>
                                /// Represents one described cash item. Neither field has a null
                                /// rule, so a null OthersDesc is written as JSON null unless the
                                /// serializer settings say otherwise.
                                /// </summary>
                                public class OtherCashDtlsIAS
                                {
                                    public string OthersDesc { set; get; }

                                    public Int64 OthersAmount { set; get; }
                                }
                                /// <summary>
                                /// A null list is left out of the JSON entirely, but an empty list
                                /// is written as an empty array. To drop the block, set the list to
                                /// null rather than clearing it.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherCashDtlsIAS> OtherCashDtls { set; get; }
                                public Int64 OthersTotal { set; get; }
                                public Int64 TotalCashEquivalents { set; get; }
                                public Int64 BankBalanceOther { set; get; }
                            }
                            /// <summary>
                            /// Follows the same pattern as CashEquivalentsIAS: a described list
                            /// plus a separately stored OthersTotal. TotalLoans and the three split
                            /// amounts after it are independent values, and nothing checks them
                            /// against one another.
                            /// </summary>
                            public class LoansIAS
                            {
                                public Int64 SecurityDepsts { set; get; }
                                public Int64 LoansRltdParties { set; get; }
                                /// <summary>
                                /// Represents one described loan entry, with the same shape as the
                                /// other-cash item.
                                /// </summary>
                                public class OtherLoansIAS
                                {
                                    public string OthersDesc { set; get; }

                                    public Int64 OthersAmount { set; get; }
                                }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherLoansIAS> OtherLoans { set; get; }
                                public Int64 OthersTotal { set; get; }
                                public Int64 TotalLoans { set; get; }
                                public Int64 LoansBPPurpose { set; get; }
                                public Int64 LoansNotBPPurpose { set; get; }
                                public Int64 LoansToShrHolders { set; get; }
                            }
                            /// <summary>
                            /// Holds advances and other current assets, with a described list and
                            /// stored totals. TotalCurrAsst lives inside this block, so when
                            /// OtherCurrentAssets is null on the parent, that total is dropped from
                            /// the output along with the block.
                            /// </summary>
                            public class OtherCurrentAssetsIAS
                            {
                                public Int64 AdvancOthCapital { set; get; }
                                /// <summary>
                                /// Represents one described other-current-asset entry. Its
                                /// description and amount are both written whenever the entry
                                /// exists.
                                /// </summary>
                                public class OthersCurrentAsstsIAS
                                {
                                    public string OthersDesc { set; get; }

                                    public Int64 OthersAmount { set; get; }
                                }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersCurrentAsstsIAS> OthersCurrentAssts { set; get; }
                                public Int64 OthersTotal { set; get; }
                                public Int64 TotalOthCurrentAsst { set; get; }
                                public Int64 TotalCurrAsst { set; get; }
                            }
                            /// <summary>
                            /// Each sub-block marked this way is skipped when null. The surrounding
                            /// FinancialAssets object is still written with its plain Int64
                            /// amounts.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InvestmentsIAS Investments { set; get; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TradeReceivablesIAS TradeReceivables { set; get; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CashEquivalentsIAS CashEquivalents { set; get; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public LoansIAS Loans { set; get; }
                            public Int64 OtherFinancialAsst { set; get; }
                            public Int64 TotalFinancialAsst { set; get; }
                            public Int64 CurrentTaxAsst { set; get; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { set; get; }
                        }
                        /// <summary>
                        /// When FinancialAssets is null, the whole financial-assets branch,
                        /// including TotalCurrAsst, is absent from the JSON.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { set; get; }
                    }
                }
            }

            #endregion

                #region ManufacturingAccountJSon

                    /// <summary>
                    /// Links an opening block, a closing block and the cost of goods produced.
                    /// CostOfGoodsPrdcd is assigned directly and is not calculated from the two
                    /// blocks.
                    /// </summary>
                    public class ManufacturingAccountJSon
                    {

                        /// <summary>
                        /// OpeningInventory and ClosingStock have no NullValueHandling attribute,
                        /// unlike most object properties here. Leaving them null therefore writes
                        /// explicit JSON nulls, unless the serializer settings ignore nulls
                        /// globally.
                        /// </summary>
                        public OpeningInventoryJSon OpeningInventory { set; get; }

                        public ClosingStockJSon ClosingStock { set; get; }

                        public Int64 CostOfGoodsPrdcd { set; get; }
                    }

                        #region OpeningInventoryJSon

                            /// <summary>
                            /// Holds opening stock together with purchases, direct costs and
                            /// factory overhead lines. OpngInvntryTotal, TotalFactoryOverheads and
                            /// TotalDebtsManfctrngAcc are stored amounts, and none of them is
                            /// derived from the other fields.
                            /// </summary>
                            public class OpeningInventoryJSon
                            {
                            public Int64 OpngStckRawMat { set; get; }
                            public Int64 OpngStckWrkinPrgrs { set; get; }
                            public Int64 OpngInvntryTotal { set; get; }
                            public Int64 Purchases { set; get; }
                            public Int64 DirectWages { set; get; }
                            public Int64 DirectExpenses { set; get; }
                            public Int64 CarriageInward { set; get; }
                            public Int64 PowerAndFuel { set; get; }
                            public Int64 OthDirectExpenses { set; get; }
                            public Int64 IndirectWages { set; get; }
                            public Int64 FactoryRentAndRates { set; get; }
                            public Int64 FactoryInsurance { set; get; }
                            public Int64 FactoryFuelAndPower { set; get; }
                            public Int64 FactoryGeneralExpenses { set; get; }
                            public Int64 DeprctnOfFactoryMachinery { set; get; }
                            public Int64 TotalFactoryOverheads { set; get; }
                            public Int64 TotalDebtsManfctrngAcc { set; get; }
                            }
                    #endregion

                        #region ClosingStockJSon

                            /// <summary>
                            /// Holds closing stock amounts. ClsngStckTotal is stored, not the sum
                            /// of the raw-material and work-in-progress fields.
                            /// </summary>
                            public class ClosingStockJSon
                            {
                            public Int64 ClsngStckRawMaterial { set; get; }
                            public Int64 ClsngStckWrkInPrgrs { set; get; }
                            public Int64 ClsngStckTotal { set; get; }
                            }
                    #endregion
                #endregion

            #region TradingAccountJSon

            /// <summary>
            /// Groups revenue lines, opening and closing finished stock, direct costs, a duty block
            /// and the gross result. Every total and GrossProfitFrmBusProf is set by the caller.
            /// The property names serve as JSON keys because no JsonProperty names are given, so
            /// renaming a property changes the output.
            /// </summary>
            public class TradingAccountJSon
            {
                /// <summary>
                /// Represents one named revenue item in the OtherOperatingRevenueDtls list.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { set; get; }
                    public Int64 OperatingRevenueAmt { set; get; }
                }
                /// <summary>
                /// Represents one direct expense, described by its nature, for the
                /// OtherDirectExpenses list.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { set; get; }
                    public Int64 Amount { set; get; }
                }
                /// <summary>
                /// Wraps the duty block under the DutyTaxPay key. Its ExciseCustomsVAT is of type
                /// ExciseCustomsVATWithCustomJson, which differs from the type of the trading
                /// account's own ExciseCustomsVAT, so the two properties cannot hold the same
                /// object type.
                /// </summary>
                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { set; get; }
                }

                public Int64 SaleOfGoods { set; get; }
                public Int64 SaleOfServices { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { set; get; }
                public Int64 OperatingRevenueTotal { set; get; }
                public Int64 SalesGrossReceiptsTotal { set; get; }
                public Int64 GrossRcptFromProfession { set; get; }
                /// <summary>
                /// This ExciseCustomsVAT is typed ExciseCustomsVATJson, which differs from the type
                /// used inside DutyTaxPay and inside RatesTaxesPaysJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { set; get; }
                public Int64 TotRevenueFrmOperations { set; get; }
                public Int64 ClsngStckOfFinishedStcks { set; get; }
                /// <summary>
                /// Keeps the name as declared, since it becomes the JSON key. Its value is stored
                /// and not summed from the revenue and closing-stock fields.
                /// </summary>
                public Int64 TardingAccTotCred { set; get; }
                public Int64 OpngStckOfFinishedStcks { set; get; }
                public Int64 Purchases { set; get; }
                public Int64 DirectExpenses { set; get; }
                public Int64 CarriageInward { set; get; }
                public Int64 PowerAndFuel { set; get; }
                /// <summary>
                /// TotOthDirectExpenses is stored separately from the OtherDirectExpenses list and
                /// is not recomputed when that list changes.
                /// </summary>
                public Int64 TotOthDirectExpenses { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { set; get; }
                /// <summary>
                /// GoodsCostPrdcdFrmMA is copied in by the caller. No link to
                /// ManufacturingAccountJSon.CostOfGoodsPrdcd exists in these classes.
                /// </summary>
                public Int64 GoodsCostPrdcdFrmMA { set; get; }
                public Int64 GrossProfitFrmBusProf { set; get; }
                public Int64 IntradayTradingTurnOver { set; get; }
                public Int64 IntradayTradingIncome { set; get; }
            }

            #endregion

            #region PARTA_PLJSon

            /// <summary>
            /// Sits at the top of the profit-and-loss tree. It holds the credits and debits blocks,
            /// the presumptive-income lists and totals, and the no-books sections.
            /// </summary>
            public class PARTA_PLJSon
            {
                /// <summary>
                /// Holds string fields for one business entry. No format or code list is checked
                /// here.
                /// </summary>
                public class NatOfBus44AEJson
                {
                    public string NameOfBusiness { set; get; }
                    public string CodeAE { set; get; }
                    public string Description { set; get; }
                }
                /// <summary>
                /// Describes one goods carriage. OwnedLeasedHiredFlag is a free string, and the
                /// tonnage, holding period and income fields are plain Int64 values with no range
                /// checks.
                /// </summary>
                public class GoodsDtlsUs44AEJson
                {
                    public string RegNumberGoodsCarriage { set; get; }
                    public string OwnedLeasedHiredFlag { set; get; }
                    public Int64 TonnageCapacity { set; get; }
                    public Int64 HoldingPeriod { set; get; }
                    public Int64 PresumptiveIncome { set; get; }
                }
                /// <summary>
                /// Holds one section's gross receipt and net profit. Section is a free string, and
                /// several entries with the same Section value are all kept.
                /// </summary>
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { set; get; }
                    public Int64 GrossReceipt { set; get; }
                    public Int64 NetProfit { set; get; }
                }
                /// <summary>
                /// Holds a single gross receipt and net profit pair, with the same amounts as the
                /// detail entries but no Section field.
                /// </summary>
                public class NoBooksOfAccPLJson
                {
                    public Int64 GrossReceipt { set; get; }
                    public Int64 NetProfit { set; get; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { set; get; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJson> NatOfBus44AE { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { set; get; }
                /// <summary>
                /// TotalNumOfMonths and the two presumptive-income totals are stored values, and
                /// none is computed from GoodsDtlsUs44AE.
                /// </summary>
                public Int64 TotalNumOfMonths { set; get; }
                public Int64 TotalPrsumptvIncUs44EGoods { set; get; }
                public Int64 TotalPrsumptvIncUs44E { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { set; get; }
                /// <summary>
                /// NoBooksOfAccPL has no NullValueHandling attribute, so a null value is written as
                /// JSON null, unlike the lists around it.
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { set; get; }
            }

            #endregion

            #region CreditsToPLJSon

            /// <summary>
            /// Holds the credit side of profit and loss. TotCreditsToPL is stored, so nothing here
            /// adds GrossProfitTrnsfFrmTrdAcc to OthIncome.TotOthIncome. The caller must set the
            /// total whenever either part changes.
            /// </summary>
            public class CreditsToPLJSon
            {
                public Int64 GrossProfitTrnsfFrmTrdAcc { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { set; get; }
                public Int64 TotCreditsToPL { set; get; }
            }

            #endregion

            #region OthIncomeJSon

            /// <summary>
            /// Holds fixed income lines, a described list and the stored totals MiscOthIncome and
            /// TotOthIncome. Entries in OtherIncDtls are not added into either total here.
            /// </summary>
            public class OthIncomeJSon
            {
                /// <summary>
                /// Represents one described income item for the OtherIncDtls list.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { set; get; }
                    public Int64 Amount { set; get; }
                }

                public Int64 RentInc { set; get; }
                public Int64 Comissions { set; get; }
                public Int64 Dividends { set; get; }
                public Int64 InterestInc { set; get; }
                public Int64 ProfitOnSaleFixedAsset { set; get; }
                public Int64 ProfitOnInvChrSTT { set; get; }
                public Int64 ProfitOnOthInv { set; get; }
                public Int64 ProfitOnCurrFluct { set; get; }
                public Int64 ProfitOnCnvInvntryToCapAsst { set; get; }
                public Int64 ProfitOnAgriIncome { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { set; get; }
                public Int64 MiscOthIncome { set; get; }

                /// <summary>
                /// Stored as given, so it stays at whatever was assigned even if the income lines
                /// above it change.
                /// </summary>
                public Int64 TotOthIncome {set; get;}

            }

            #endregion

            #region DebitsToPLJSon

            /// <summary>
            /// Holds the two optional debit sub-blocks. When both are null the object is still
            /// written, as an empty JSON object.
            /// </summary>
            public class DebitsToPLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitPlAcntJSon DebitPlAcnt { set; get; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxProvApprJSon TaxProvAppr { set; get; }
            }

            #endregion

            #region DebitPlAcntJSon

            /// <summary>
            /// Holds the expense side of profit and loss: flat expense amounts, optional breakdown
            /// objects, the bad-debt block and stored results. PBIDTA and PBT are set by the caller
            /// and are not computed from the expense lines. Each nested breakdown is omitted when
            /// null.
            /// </summary>
            public class DebitPlAcntJSon
            {
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { set; get; }
                    public Int64 Amount { set; get; }
                }

                /// <summary>
                /// Holds a PAN-keyed bad-debt list and a list for parties without PAN, each with a
                /// stored total, plus a separate amount and the overall BadDebt. None of the totals
                /// is recomputed from the lists.
                /// </summary>
                public class BadDebtDtlsJSon
                {
                    public class BadDebtAmtDtlsJson
                    {
                        /// <summary>
                        /// PAN has no serialization rule, so it is written even when null or empty,
                        /// unlike Aadhaar below.
                        /// </summary>
                        public string PAN { set; get; }

                        public string Aadhaar { set; get; }
                        /// <summary>
                        /// Newtonsoft calls this method by name before writing Aadhaar. Returning
                        /// false for null or empty omits the key, so an empty string produces no
                        /// Aadhaar entry rather than an empty value.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public Int64 Amount { set; get; }
                    }
                    /// <summary>
                    /// Holds name and address details for a party without a PAN. Name,
                    /// FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode are always
                    /// written. PremisesBuildingName, RoadStreetPostOffice, AreaLocality, ZipCode
                    /// and PinCode are dropped when blank or zero.
                    /// </summary>
                    public class OthersPANNotAvlblDtlJson
                    {
                        public string Name { set; get; }
                        public string FlatDoorBlockNumber { set; get; }
                        public string PremisesBuildingName { set; get; }
                        /// <summary>
                        /// Uses the same rule as Aadhaar: a null or empty building name leaves the
                        /// key out of the JSON.
                        /// </summary>
                        public bool ShouldSerializePremisesBuildingName()
                        {
                            if (string.IsNullOrEmpty(PremisesBuildingName))
                                return false;
                            else
                                return true;
                        }
                        public string RoadStreetPostOffice { set; get; }
                        public bool ShouldSerializeRoadStreetPostOffice()
                        {
                            if (string.IsNullOrEmpty(RoadStreetPostOffice))
                                return false;
                            else
                                return true;
                        }
                        public string AreaLocality { set; get; }
                        public bool ShouldSerializeAreaLocality()
                        {
                            if (string.IsNullOrEmpty(AreaLocality))
                                return false;
                            else
                                return true;
                        }
                        public string TownCityDistrict { set; get; }
                        public string StateCode { set; get; }
                        public string CountryCode { set; get; }
                        public string ZipCode { set; get; }
                        /// <summary>
                        /// ZipCode is dropped when null or empty, while the numeric PinCode below
                        /// is tested against zero. Nothing here requires exactly one of them, so
                        /// both can appear or neither.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        public Int64 PinCode { set; get; }
                        /// <summary>
                        /// Writes PinCode only when it is not 0, so an unset value is omitted. A
                        /// negative value is non-zero and is still written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 Amount { set; get; }
                    }
                    /// <summary>
                    /// Each list is omitted when null. The matching Total fields are written
                    /// regardless, as 0 if unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { set; get; }
                    public Int64 BadDebtAmtDtlsTotal { set; get; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { set; get; }
                    public Int64 OthersPANNotAvlblDtlTotal { set; get; }
                    public Int64 OthersAmtLt1Lakh { set; get; }
                    public Int64 BadDebt { set; get; }
                }

                public Int64 Freight { set; get; }
                public Int64 ConsumptionOfStores { set; get; }
                public Int64 PowerFuel { set; get; }
                public Int64 RentExpdr { set; get; }
                public Int64 RepairsBldg { set; get; }
                public Int64 RepairMach { set; get; }
                /// <summary>
                /// EmployeeComp, Insurances and the three non-resident breakdowns below are
                /// optional objects that are skipped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EmployeeCompJSon EmployeeComp { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InsurancesJSon Insurances { set; get; }
                public Int64 StaffWelfareExp { set; get; }
                public Int64 Entertainment { set; get; }
                public Int64 Hospitality { set; get; }
                public Int64 Conference { set; get; }
                public Int64 SalePromoExp { set; get; }
                public Int64 Advertisement { set; get; }
                /// <summary>
                /// Is typed CommissionExpdrDtlsJSo, which matches the class name declared further
                /// down.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CommissionExpdrDtlsJSo CommissionExpdrDtls { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RoyalityDtlsJSon RoyalityDtls { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfessionalConstDtlsJSon ProfessionalConstDtls { set; get; }
                public Int64 HotelBoardLodge { set; get; }
                public Int64 TravelExp { set; get; }
                public Int64 ForeignTravelExp { set; get; }
                public Int64 ConveyanceExp { set; get; }
                public Int64 TelephoneExp { set; get; }
                public Int64 GuestHouseExp { set; get; }
                public Int64 ClubExp { set; get; }
                public Int64 FestivalCelebExp { set; get; }
                public Int64 Scholarship { set; get; }
                public Int64 Gift { set; get; }
                public Int64 Donation { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RatesTaxesPaysJSon RatesTaxesPays { set; get; }
                public Int64 AuditFee { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { set; get; }
                public Int64 OtherExpenses { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { set; get; }
                public Int64 ProvForBadDoubtDebt { set; get; }
                public Int64 OthProvisionsExpdr { set; get; }
                /// <summary>
                /// PBIDTA is assigned, not computed from the expense fields in this class.
                /// </summary>
                public Int64 PBIDTA { set; get; }
                /// <summary>
                /// InterestExpdrtDtls is skipped when null. DepreciationAmort and PBT are still
                /// written as plain amounts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InterestExpdrtDtlsJSon InterestExpdrtDtls { set; get; }
                public Int64 DepreciationAmort { set; get; }
                public Int64 PBT { set; get; }
            }

            #endregion

            #region EmployeeCompJSon

            /// <summary>
            /// Holds employee cost lines with a stored TotEmployeeComp. AnyCompPaidToNonRes is a
            /// string that is omitted when blank, but AmtPaidToNonRes is written regardless, as 0
            /// if unset.
            /// </summary>
            public class EmployeeCompJSon
            {
                public Int64 SalsWages { set; get; }
                public Int64 Bonus { set; get; }
                public Int64 MedExpReimb { set; get; }
                public Int64 LeaveEncash { set; get; }
                public Int64 LeaveTravelBenft { set; get; }
                public Int64 ContToSuperAnnFund { set; get; }
                public Int64 ContToPF { set; get; }
                public Int64 ContToGratFund { set; get; }
                public Int64 ContToOthFund { set; get; }
                public Int64 OthEmpBenftExpdr { set; get; }
                public Int64 TotEmployeeComp { set; get; }
                public string AnyCompPaidToNonRes { set; get; }
                /// <summary>
                /// Omits AnyCompPaidToNonRes when it is null or empty, and writes it otherwise. The
                /// amount field is unaffected.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;
                }
                public Int64 AmtPaidToNonRes { set; get; }
            }

            #endregion

            #region InsurancesJSon

            /// <summary>
            /// Holds insurance lines. TotInsurances is stored, not the sum of the four amounts
            /// above it.
            /// </summary>
            public class InsurancesJSon
            {
                public Int64 MedInsur { set; get; }
                public Int64 LifeInsur { set; get; }
                public Int64 KeyManInsur { set; get; }
                public Int64 OthInsur { set; get; }
                public Int64 TotInsurances { set; get; }
            }

            #endregion

            #region RatesTaxesPaysJSon

            /// <summary>
            /// Wraps a third ExciseCustomsVAT variant, typed ExciseCustomsVATWithCess, which is
            /// skipped when null.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { set; get; }
            }

            #endregion

            #region TaxProvApprJSon

            /// <summary>
            /// Holds tax provisions and the appropriation of profit. ProfitAfterTax and AmtAvlAppr
            /// are stored values, so nothing subtracts the provisions or adds BalBFPrevYr here.
            /// </summary>
            public class TaxProvApprJSon
            {
                public Int64 ProvForCurrTax { set; get; }
                public Int64 ProvDefTax { set; get; }
                public Int64 ProfitAfterTax { set; get; }
                public Int64 BalBFPrevYr { set; get; }
                public Int64 AmtAvlAppr { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { set; get; }
                public Int64 PartnerAccBalTrf { set; get; }
            }

            #endregion

            #region AppropriationsJSon

            /// <summary>
            /// Holds appropriation lines. TotAppropriations is stored independently of the five
            /// amounts above it.
            /// </summary>
            public class AppropriationsJSon
            {
                public Int64 TrfToReserves { set; get; }
                public Int64 ProposedDividend { set; get; }
                public Int64 TaxOnDividend { set; get; }
                public Int64 AppropriationsCSR { set; get; }
                public Int64 AnyOtherAppr { set; get; }
                public Int64 TotAppropriations { set; get; }

            }

            #endregion

            #region CommissionExpdrDtlsJSon

            /// <summary>
            /// Has the same three-field shape as the royalty and professional-fee classes. Total is
            /// stored, not NonResOtherCompany plus Others.
            /// </summary>
            public class CommissionExpdrDtlsJSo
            {
                public Int64 NonResOtherCompany { set; get; }
                public Int64 Others { set; get; }
                public Int64 Total { set; get; }
            }

            #endregion

            #region RoyalityDtlsJSon

            /// <summary>
            /// Has the same shape as CommissionExpdrDtlsJSo. Total is set by the caller.
            /// </summary>
            public class RoyalityDtlsJSon
            {
                public Int64 NonResOtherCompany { set; get; }
                public Int64 Others { set; get; }
                public Int64 Total { set; get; }
            }

            #endregion

            #region ProfessionalConstDtlsJSon

            /// <summary>
            /// Has the same shape as the commission and royalty classes, with a stored Total.
            /// </summary>
            public class ProfessionalConstDtlsJSon
            {
                public Int64 NonResOtherCompany { set; get; }
                public Int64 Others { set; get; }
                public Int64 Total { set; get; }
            }

            #endregion

            #region InterestExpdrtDtlsJSon

            /// <summary>
            /// Works like the commission breakdown, but its stored total is named InterestExpdr
            /// rather than Total, which changes the JSON key.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {
                public Int64 NonResOtherCompany { set; get; }
                public Int64 Others { set; get; }
                public Int64 InterestExpdr { set; get; }
            }

            #endregion

            #region ManufacturingAccountIndASJSon

            /// <summary>
            /// Holds the manufacturing account used with the IAS balance sheet. It uses
            /// Openinginventory1JSon and Closingstock1JSon, which have no NullValueHandling
            /// attribute, so null blocks are written as JSON null unless the serializer settings
            /// ignore nulls.
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {
                public Openinginventory1JSon OpeningInventory { set; get; }
                public Closingstock1JSon ClosingStock { set; get; }
                public Int64 CostOfGoodsPrdcd { set; get; }

            }

            public partial class Openinginventory1JSon
            {
                /// <summary>
                /// Holds opening stock and purchases. OpngInvntryTotal is stored rather than
                /// computed from the raw-material and work-in-progress fields.
                /// </summary>
                public Int64 OpngStckRawMat { set; get; }
                public Int64 OpngStckWrkinPrgrs { set; get; }
                public Int64 OpngInvntryTotal { set; get; }
                public Int64 Purchases { set; get; }
            }

            #endregion
        }
    }

}
