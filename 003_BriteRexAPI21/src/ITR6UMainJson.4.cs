/*
 * Defines plain data classes that Newtonsoft.Json maps to and from JSON. They cover current assets
 * (inventories, financial assets, cash, loans and other current assets), a manufacturing account,
 * a trading account, and a profit-and-loss block with credits, debits, tax provisions and
 * appropriations. The classes hold no logic beyond serialization rules. Every amount is an Int64
 * that callers fill in, including each total, and nothing here sums items or checks totals.
 * Sections and lists marked with NullValueHandling.Ignore are left out of the output when null. A
 * few ShouldSerialize methods drop blank strings or a zero PinCode. The nesting of the classes
 * mirrors the JSON tree, so a child is written only when every parent above it is non-null.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_BSIndASJSon
            {
                public partial class AssetsIAS
                {
                    public partial class NonCurrAssetsIAS
                    {
                        public partial class PropertyPlantEquipIAS
                        {
                            public partial class FinancialAssetsIAS
                            {
                                public partial class OtherNonCurrentAssetsIAS
                                {
                                    public partial class OtherNonCurrAsstIAS                                   
                                    {
                                        /// <summary>
                                        /// Adds OthersAmount to the partial OtherNonCurrAsstIAS.
                                        /// That class sits inside the FinancialAssetsIAS nested in
                                        /// PropertyPlantEquipIAS, which is a different type from
                                        /// the FinancialAssetsIAS nested in CurrentAssetsIAS below,
                                        /// so code outside these classes must spell out the full
                                        /// nesting path.
                                        /// </summary>
                                        public Int64 OthersAmount { get; set; }
                                    }
                                }
                            }
                        }
                    }

                    /// <summary>
                    /// A plain nested class of AssetsIAS that groups inventories and financial
                    /// assets. The overall TotalCurrAsst is not on this class but deep inside
                    /// OtherCurrentAssetsIAS.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {
                        /// <summary>
                        /// With NullValueHandling.Ignore, a null Inventories is left out of the
                        /// written JSON rather than written as null. When reading, a JSON null
                        /// leaves the property as it was.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }
                        /// <summary>
                        /// Each inventory line is a separate Int64. TotalInventories is stored as
                        /// given and is not derived from the other lines, so a caller who changes
                        /// RawMaterials must update the total itself.
                        /// </summary>
                        public class InventoriesIAS
                        {
                            public Int64 RawMaterials { get; set; }
                            public Int64 WorkInProgress { get; set; }
                            public Int64 FinishedGoods { get; set; }
                            public Int64 StockInTrade { get; set; }
                            public Int64 StoresSpares { get; set; }
                            public Int64 LooseTools { get; set; }
                            public Int64 Others { get; set; }
                            public Int64 TotalInventories { get; set; }
                        }
                        /// <summary>
                        /// Despite its name, this class also holds CurrentTaxAsst and the
                        /// OtherCurrentAssets section, and through that section the current-asset
                        /// total.
                        /// </summary>
                        public class FinancialAssetsIAS
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InvestmentsIAS Investments { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TradeReceivablesIAS TradeReceivables { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CashEquivalentsIAS CashEquivalents { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public LoansIAS Loans { get; set; }
                            /// <summary>
                            /// OtherFinancialAsst and TotalFinancialAsst have no null handling
                            /// because they are value types. They are always written, as 0 when
                            /// never set.
                            /// </summary>
                            public Int64 OtherFinancialAsst { get; set; }

                            public Int64 TotalFinancialAsst { get; set; }

                            public Int64 CurrentTaxAsst { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }
                            /// <summary>
                            /// Total and TotalCurrentInvst are stored values like the others.
                            /// Nothing in this class relates them to the individual investment
                            /// amounts.
                            /// </summary>
                            public class InvestmentsIAS
                            {
                                public Int64 ListedEquities { get; set; }
                                public Int64 UnListedEquities { get; set; }
                                public Int64 Total { get; set; }
                                public Int64 InvstPrfShares { get; set; }
                                public Int64 InvstGovtTrust { get; set; }
                                public Int64 InvstInDebenture { get; set; }
                                public Int64 InvstInMutualFunds { get; set; }
                                public Int64 InvstInPartnershpFirm { get; set; }
                                public Int64 OtherInvestment { get; set; }
                                public Int64 TotalCurrentInvst { get; set; }
                            }
                            /// <summary>
                            /// TotalTradeReceivbls is supplied by the caller alongside the secured,
                            /// unsecured and doubtful amounts, and is never recomputed here.
                            /// </summary>
                            public class TradeReceivablesIAS
                            {
                                public Int64 SecuredConsGoods { get; set; }
                                public Int64 UnSecuredConsGoods { get; set; }
                                public Int64 Doubtful { get; set; }
                                public Int64 TotalTradeReceivbls { get; set; }
                            }
                            public class CashEquivalentsIAS
                            {
                                public Int64 BalancesWithBanks { get; set; }
                                public Int64 ChequeDraftsInHand { get; set; }
                                public Int64 CashOnHand { get; set; }
                                /// <summary>
                                /// A null OtherCashDtls list is omitted from the output, but an
                                /// empty list is still written as an empty array. Each entry pairs
                                /// a free-text description with an amount.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherCashDtlsIAS> OtherCashDtls { get; set; }
                                public class OtherCashDtlsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                                /// <summary>
                                /// OthersTotal is a separate field and is not summed from the
                                /// OtherCashDtls entries here. For example, after adding entries of
                                /// 100 and 250, the caller has to set this field too.
                                /// </summary>
                                public Int64 OthersTotal { get; set; }

                                public Int64 TotalCashEquivalents { get; set; }

                                /// <summary>
                                /// BankBalanceOther follows TotalCurrentInvst-style totals in
                                /// declaration order, but it is an independent value with no link
                                /// to TotalCashEquivalents in this code.
                                /// </summary>
                                public Int64 BankBalanceOther { get; set; }
                            }
                            /// <summary>
                            /// Loans keep two fixed categories, a list of other loans with its own
                            /// OthersTotal, and a set of further breakdowns. All of these are
                            /// written even when zero.
                            /// </summary>
                            public class LoansIAS
                            {
                                public Int64 SecurityDepsts { get; set; }
                                public Int64 LoansRltdParties { get; set; }
                                /// <summary>
                                /// Same null and empty behaviour as the other detail lists: null is
                                /// omitted, empty is written as an empty array.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherLoansIAS> OtherLoans { get; set; }
                                public class OtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                                public Int64 OthersTotal { get; set; }

                                public Int64 TotalLoans { get; set; }

                                public Int64 LoansBPPurpose { get; set; }

                                public Int64 LoansNotBPPurpose { get; set; }

                                public Int64 LoansToShrHolders { get; set; }
                                
                            }
                            /// <summary>
                            /// Holds capital advances, a list of other current assets with its own
                            /// total, and the two closing totals for this section and for all
                            /// current assets.
                            /// </summary>
                            public class OtherCurrentAssetsIAS
                            {
                                public Int64 AdvancOthCapital { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }
                                public class OthersCurrentAsstsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                                public Int64 OthersTotal { get; set; }

                                public Int64 TotalOthCurrentAsst { get; set; }

                                /// <summary>
                                /// TotalCurrAsst is only written when both FinancialAssets and
                                /// OtherCurrentAssets are non-null. Both of those are skipped when
                                /// null, and this class is reached only through them.
                                /// </summary>
                                public Int64 TotalCurrAsst { get; set; }
                            }

                        }
                    }
                }
            }
            /// <summary>
            /// OpeningInventory and ClosingStock carry no NullValueHandling attribute. Under
            /// default serializer settings, a null section is therefore written as a JSON null
            /// instead of being omitted.
            /// </summary>
            public class ManufacturingAccountJSon
            {
                public OpeningInventoryJSon OpeningInventory { get; set; }
                public ClosingStockJSon ClosingStock { get; set; }
                /// <summary>
                /// CostOfGoodsPrdcd is stored as given. The class does not compute it from
                /// OpeningInventory and ClosingStock.
                /// </summary>
                public Int64 CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Mixes opening stock, purchases, direct costs and factory overheads in one flat
            /// object. The three totals (OpngInvntryTotal, TotalFactoryOverheads,
            /// TotalDebtsManfctrngAcc) are caller-supplied.
            /// </summary>
            public class OpeningInventoryJSon
            {
                public Int64 OpngStckRawMat { get; set; }
                public Int64 OpngStckWrkinPrgrs { get; set; }
                public Int64 OpngInvntryTotal { get; set; }
                public Int64 Purchases { get; set; }
                public Int64 DirectWages { get; set; }
                public Int64 DirectExpenses { get; set; }
                public Int64 CarriageInward { get; set; }
                public Int64 PowerAndFuel { get; set; }
                public Int64 OthDirectExpenses { get; set; }
                public Int64 IndirectWages { get; set; }
                public Int64 FactoryRentAndRates { get; set; }
                public Int64 FactoryInsurance { get; set; }
                public Int64 FactoryFuelAndPower { get; set; }
                public Int64 FactoryGeneralExpenses { get; set; }
                public Int64 DeprctnOfFactoryMachinery { get; set; }
                public Int64 TotalFactoryOverheads { get; set; }
                public Int64 TotalDebtsManfctrngAcc { get; set; }
            }
            /// <summary>
            /// Closing stock of raw material and work in progress, with ClsngStckTotal kept as a
            /// separate stored value.
            /// </summary>
            public class ClosingStockJSon
            {
                public Int64 ClsngStckRawMaterial { get; set; }
                public Int64 ClsngStckWrkInPrgrs { get; set; }
                public Int64 ClsngStckTotal { get; set; }
            }
            /// <summary>
            /// Revenue fields come first, then stock, purchases and direct expenses, then gross
            /// profit and intraday figures. Every total among them is set by the caller.
            /// </summary>
            public class TradingAccountJSon
            {
                public Int64 SaleOfGoods { get; set; }
                public Int64 SaleOfServices { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public Int64 OperatingRevenueAmt { get; set; }
                }
                public Int64 OperatingRevenueTotal { get; set; }

                public Int64 SalesGrossReceiptsTotal { get; set; }

                public Int64 GrossRcptFromProfession { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                public Int64 TotRevenueFrmOperations { get; set; }

                public Int64 ClsngStckOfFinishedStcks { get; set; }

                /// <summary>
                /// No PropertyName is given in any attribute, so Json.NET uses each property name
                /// as the JSON key. Renaming TardingAccTotCred, or any property here, changes the
                /// JSON this class reads and writes.
                /// </summary>
                public Int64 TardingAccTotCred { get; set; }

                public Int64 OpngStckOfFinishedStcks { get; set; }

                public Int64 Purchases { get; set; }

                public Int64 DirectExpenses { get; set; }

                public Int64 CarriageInward { get; set; }

                public Int64 PowerAndFuel { get; set; }
                /// <summary>
                /// TotOthDirectExpenses is declared before the OtherDirectExpenses list it sits
                /// beside, and it is not computed from that list.
                /// </summary>
                public Int64 TotOthDirectExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public Int64 Amount { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }
                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }
                public Int64 GoodsCostPrdcdFrmMA { get; set; }

                public Int64 GrossProfitFrmBusProf { get; set; }

                /// <summary>
                /// The intraday turnover and income fields are plain Int64 values, always written,
                /// defaulting to 0.
                /// </summary>
                public Int64 IntradayTradingTurnOver { get; set; }

                public Int64 IntradayTradingIncome { get; set; }
            }
            /// <summary>
            /// Groups the credit and debit sides of the profit-and-loss account with several lists
            /// of business and vehicle details and their stored totals.
            /// </summary>
            public class PARTA_PLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                public class NatOfBus44AEJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// Each entry carries its own PresumptiveIncome. TotalNumOfMonths and
                /// TotalPrsumptvIncUs44EGoods on the parent are independent stored values, not sums
                /// taken here.
                /// </summary>
                public class GoodsDtlsUs44AEJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    /// <summary>
                    /// OwnedLeasedHiredFlag is an unrestricted string. Nothing in this class limits
                    /// which values it may hold.
                    /// </summary>
                    public string OwnedLeasedHiredFlag { get; set; }
                    public Int64 TonnageCapacity { get; set; }
                    public Int64 HoldingPeriod { get; set; }

                    public Int64 PresumptiveIncome { get; set; }
                }

                public Int64 TotalNumOfMonths { get; set; }

                public Int64 TotalPrsumptvIncUs44EGoods { get; set; }

                public Int64 TotalPrsumptvIncUs44E { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }
                /// <summary>
                /// Unlike the NoBooksOfAccPLDetails list, NoBooksOfAccPL has no NullValueHandling
                /// attribute. Under default settings a null value is written as a JSON null.
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { get; set; }
                    public Int64 GrossReceipt { get; set; }
                    public Int64 NetProfit { get; set; }
                }
                public class NoBooksOfAccPLJson
                {
                    public Int64 GrossReceipt { get; set; }
                    public Int64 NetProfit { get; set; }
                }
            }
            /// <summary>
            /// GrossProfitTrnsfFrmTrdAcc is a separate field. It is not read from
            /// TradingAccountJSon.GrossProfitFrmBusProf by any code here.
            /// </summary>
            public class CreditsToPLJSon
            {
                public Int64 GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }

                public Int64 TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Individual kinds of other income, a detail list, and MiscOthIncome and TotOthIncome.
            /// All of them are set by the caller.
            /// </summary>
            public class OthIncomeJSon
            {
                public Int64 RentInc { get; set; }
                public Int64 Comissions { get; set; }
                public Int64 Dividends { get; set; }
                public Int64 InterestInc { get; set; }
                public Int64 ProfitOnSaleFixedAsset { get; set; }
                public Int64 ProfitOnInvChrSTT { get; set; }
                public Int64 ProfitOnOthInv { get; set; }
                public Int64 ProfitOnCurrFluct { get; set; }
                public Int64 ProfitOnCnvInvntryToCapAsst { get; set; }
                public Int64 ProfitOnAgriIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public Int64 Amount { get; set; }
                }
                public Int64 MiscOthIncome { get; set; }

                public Int64 TotOthIncome { get; set; }
            }
            /// <summary>
            /// Two optional sections. Either can be null, in which case it is left out of the
            /// output.
            /// </summary>
            public class DebitsToPLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitPlAcntJSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxProvApprJSon TaxProvAppr { get; set; }
            }
            /// <summary>
            /// A long, flat expense list broken up by optional sub-objects for employee cost,
            /// insurance, commission, royalty, professional fees, rates and taxes, bad debts and
            /// interest, each omitted when null.
            /// </summary>
            public class DebitPlAcntJSon
            {
                public Int64 Freight { get; set; }
                public Int64 ConsumptionOfStores { get; set; }
                public Int64 PowerFuel { get; set; }
                public Int64 RentExpdr { get; set; }
                public Int64 RepairsBldg { get; set; }
                public Int64 RepairMach { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EmployeeCompJSon EmployeeComp { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InsurancesJSon Insurances { get; set; }
                public Int64 StaffWelfareExp { get; set; }
                public Int64 Entertainment { get; set; }
                public Int64 Hospitality { get; set; }
                public Int64 Conference { get; set; }
                public Int64 SalePromoExp { get; set; }
                public Int64 Advertisement { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CommissionExpdrDtlsJSo CommissionExpdrDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RoyalityDtlsJSon RoyalityDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfessionalConstDtlsJSon ProfessionalConstDtls { get; set; }
                public Int64 HotelBoardLodge { get; set; }
                public Int64 TravelExp { get; set; }
                public Int64 ForeignTravelExp { get; set; }
                public Int64 ConveyanceExp { get; set; }
                public Int64 TelephoneExp { get; set; }
                public Int64 GuestHouseExp { get; set; }
                public Int64 ClubExp { get; set; }
                public Int64 FestivalCelebExp { get; set; }
                public Int64 Scholarship { get; set; }
                public Int64 Gift { get; set; }
                public Int64 Donation { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RatesTaxesPaysJSon RatesTaxesPays { get; set; }
                public Int64 AuditFee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public Int64 Amount { get; set; }
                }
                public Int64 OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }
                /// <summary>
                /// Bad debts are split into entries with a PAN, entries with an address instead,
                /// and a lump amount. Each group has a stored total.
                /// </summary>
                public class BadDebtDtlsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                    public class BadDebtAmtDtlsJson
                    {
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Json.NET calls a method named ShouldSerialize plus a property name
                        /// before writing that property. Returning false for a null or empty
                        /// Aadhaar drops the key entirely, while a value of spaces is still
                        /// written. Reading JSON is not affected.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                            {
                                return false;
                            }
                            else { return true; }
                        }
                        public Int64 Amount { get; set; }
                    }
                    /// <summary>
                    /// BadDebtAmtDtlsTotal is not summed from BadDebtAmtDtls. It is written as 0
                    /// when left unset.
                    /// </summary>
                    public Int64 BadDebtAmtDtlsTotal { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                    /// <summary>
                    /// Address entry for bad debts. Name, FlatDoorBlockNumber, TownCityDistrict,
                    /// StateCode and CountryCode have no ShouldSerialize method, so they are
                    /// written even when null.
                    /// </summary>
                    public class OthersPANNotAvlblDtlJson
                    {
                        public string Name { get; set; }
                        public string FlatDoorBlockNumber { get; set; }
                        public string PremisesBuildingName { get; set; }
                        /// <summary>
                        /// Same rule as for Aadhaar: a null or empty PremisesBuildingName leaves
                        /// the key out of the JSON.
                        /// </summary>
                        public bool ShouldSerializePremisesBuildingName()
                        {
                            if (string.IsNullOrEmpty(PremisesBuildingName))
                            {
                                return false;
                            }
                            else { return true; }
                        }
                        public string RoadStreetPostOffice { get; set; }
                        /// <summary>
                        /// Omits RoadStreetPostOffice when it is null or empty. Any other string,
                        /// including whitespace, is written.
                        /// </summary>
                        public bool ShouldSerializeRoadStreetPostOffice()
                        {
                            if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            {
                                return false;
                            }
                            else { return true; }
                        }
                        public string AreaLocality { get; set; }
                        /// <summary>
                        /// Omits AreaLocality when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeAreaLocality()
                        {
                            if (string.IsNullOrEmpty(AreaLocality))
                            {
                                return false;
                            }
                            else { return true; }
                        }
                        public string TownCityDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Omits ZipCode when it is null or empty. ZipCode and PinCode are
                        /// controlled independently, so both, either or neither may appear.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                            {
                                return false;
                            }
                            else { return true; }
                        }
                        public Int64 PinCode { get; set; }
                        /// <summary>
                        /// PinCode is numeric, so the test is against 0 rather than emptiness. A
                        /// value of 0 leaves the key out, and any other value, including a negative
                        /// one, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                            {
                                return true;
                            }
                            else { return false; }
                        }
                        public Int64 Amount { get; set; }
                    }
                    /// <summary>
                    /// OthersPANNotAvlblDtlTotal, OthersAmtLt1Lakh and BadDebt are three stored
                    /// figures. None of them is computed from the lists above.
                    /// </summary>
                    public Int64 OthersPANNotAvlblDtlTotal { get; set; }
                    public Int64 OthersAmtLt1Lakh { get; set; }

                    public Int64 BadDebt { get; set; }                   
                }
                /// <summary>
                /// The bad-debt provision and other provisions are plain amounts, always written.
                /// </summary>
                public Int64 ProvForBadDoubtDebt { get; set; }
                public Int64 OthProvisionsExpdr { get; set; }

                /// <summary>
                /// PBIDTA is stored as given. No code here derives it from the expense fields
                /// above.
                /// </summary>
                public Int64 PBIDTA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }
                public Int64 DepreciationAmort { get; set; }

                /// <summary>
                /// PBT is a caller-supplied figure. Changing any expense field does not update it.
                /// </summary>
                public Int64 PBT { get; set; }
            }
            /// <summary>
            /// Itemised employee costs with TotEmployeeComp as a stored total, plus a string marker
            /// and an amount for payments to non-residents.
            /// </summary>
            public class EmployeeCompJSon
            {
                public Int64 SalsWages { get; set; }
                public Int64 Bonus { get; set; }
                public Int64 MedExpReimb { get; set; }
                public Int64 LeaveEncash { get; set; }
                public Int64 LeaveTravelBenft { get; set; }
                public Int64 ContToSuperAnnFund { get; set; }
                public Int64 ContToPF { get; set; }
                public Int64 ContToGratFund { get; set; }
                public Int64 ContToOthFund { get; set; }
                public Int64 OthEmpBenftExpdr { get; set; }
                public Int64 TotEmployeeComp { get; set; }
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Leaves AnyCompPaidToNonRes out when it is null or empty. AmtPaidToNonRes below
                /// has no such method and is written even when 0.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                    {
                        return false;
                    }
                    else { return true; }
                }
                public Int64 AmtPaidToNonRes { get; set; }

            }
            /// <summary>
            /// The four insurance kinds and TotInsurances are independent Int64 values.
            /// </summary>
            public class InsurancesJSon
            {
                public Int64 MedInsur { get; set; }
                public Int64 LifeInsur { get; set; }
                public Int64 KeyManInsur { get; set; }
                public Int64 OthInsur { get; set; }
                public Int64 TotInsurances { get; set; }
            }
            /// <summary>
            /// CommissionExpdrDtlsJSo, RoyalityDtlsJSon and ProfessionalConstDtlsJSon have the same
            /// three fields but are distinct types, so an instance of one cannot be assigned to a
            /// property typed as another.
            /// </summary>
            public class CommissionExpdrDtlsJSo
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            public class RoyalityDtlsJSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            public class ProfessionalConstDtlsJSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Only wraps an ExciseCustomsVATWithCess object, which is omitted when null.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// InterestExpdr sits beside the NonResOtherCompany and Others amounts. It is stored,
            /// not summed.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 InterestExpdr { get; set; }
            }
            /// <summary>
            /// Tax provisions, profit after tax, the balance brought forward and the amount
            /// available for appropriation are all stored values. Appropriations is optional and is
            /// skipped when null.
            /// </summary>
            public class TaxProvApprJSon
            {
                public Int64 ProvForCurrTax { get; set; }
                public Int64 ProvDefTax { get; set; }
                public Int64 ProfitAfterTax { get; set; }
                public Int64 BalBFPrevYr { get; set; }

                public Int64 AmtAvlAppr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { get; set; }
                public Int64 PartnerAccBalTrf { get; set; }
            }
            public partial class AppropriationsJSon
            {
                /// <summary>
                /// Each appropriation is a separate Int64, and TotAppropriations is not derived
                /// from them here. The class is partial, so further members may be declared
                /// alongside these.
                /// </summary>
                public Int64 TrfToReserves { get; set; }
                public Int64 ProposedDividend { get; set; }
                public Int64 TaxOnDividend { get; set; }
                public Int64 AppropriationsCSR { get; set; }
                public Int64 AnyOtherAppr { get; set; }
                public Int64 TotAppropriations { get; set; }

            }
        }
    }
}
