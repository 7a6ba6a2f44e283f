/*
 * Declares nested classes that Newtonsoft.Json maps to and from a JSON return document: asset
 * sections, manufacturing and trading accounts, and profit-and-loss credits and debits. The
 * classes hold only properties and a few serialization hooks. No method computes or checks any
 * total, so every Total, OthersTotal or derived figure is whatever the caller stores. Every
 * numeric property is a long and is always written, as 0 when unset. Object and list members
 * marked NullValueHandling.Ignore vanish from the output when null, and ShouldSerialize methods
 * drop some optional strings when they are null or empty.
 */
using System.Collections.Generic;

using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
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
                                public partial class InvestmentsIAS
                                {
                                    /// <summary>
                                    /// With NullValueHandling.Ignore, a null list is left out of
                                    /// the written JSON. A JSON null for this key is skipped on
                                    /// reading, so the property keeps its existing value (null on a
                                    /// fresh object). An empty list is not null and is written as
                                    /// [].
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }
                                    /// <summary>
                                    /// Stored apart from OtherInvestment, and adding or removing
                                    /// list entries does not change it: with entries of 500 and 300
                                    /// it stays at whatever was assigned, 800 only if the caller
                                    /// set 800.
                                    /// </summary>
                                    public long OthersTotal { get; set; }
                                    /// <summary>
                                    /// Like every long in this file, it is written even when never
                                    /// set, because a value type has no null for NullValueHandling
                                    /// to ignore.
                                    /// </summary>
                                    public long TotalNonCurrentInvst { get; set; }

                                    /// <summary>
                                    /// Each entry pairs free text with a whole-number amount. The
                                    /// list accepts any number of entries, including several with
                                    /// the same description, and JSON keeps their order.
                                    /// </summary>
                                    public class OtherInvestmentIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                }
                                /// <summary>
                                /// This is a distinct type from
                                /// CurrentAssetsIAS.FinancialAssetsIAS.TradeReceivablesIAS even
                                /// though the members match. One cannot be assigned where the other
                                /// is expected, so values move between them only field by field.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    public long SecuredConsGoods { get; set; }
                                    public long UnSecuredConsGoods { get; set; }
                                    public long Doubtful { get; set; }
                                    /// <summary>
                                    /// Not derived from the three fields above, and changing any of
                                    /// them leaves this value unchanged.
                                    /// </summary>
                                    public long TotalTradeReceivbls { get; set; }
                                }
                                /// <summary>
                                /// It has the same members as the current-assets LoansIAS but is a
                                /// separate type, and its nested OtherLoansIAS is also distinct
                                /// from that class's OtherLoansIAS.
                                /// </summary>
                                public class LoansIAS
                                {
                                    public long SecurityDepsts { get; set; }
                                    public long LoansRltdParties { get; set; }
                                    /// <summary>
                                    /// When this list is null, only this key is omitted; the scalar
                                    /// loan fields around it are still written.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherLoansIAS> OtherLoans { get; set; }
                                    /// <summary>
                                    /// Independent of the OtherLoans entries; the list and this
                                    /// total can disagree without any error.
                                    /// </summary>
                                    public long OthersTotal { get; set; }
                                    public long TotalLoans { get; set; }
                                    public long LoansBPPurpose { get; set; }
                                    public long LoansNotBPPurpose { get; set; }
                                    public long LoansToShrHolders { get; set; }

                                    public class OtherLoansIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                }
                                /// <summary>
                                /// This class has no list of described entries; all four figures
                                /// are plain longs and are always present in the output.
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {
                                    public long BankDeposits { get; set; }
                                    public long OtherDeposits { get; set; }
                                    public long TotalOthFinancialAsst { get; set; }
                                    public long DefrdTaxAsst { get; set; }
                                }
                                public class OtherNonCurrentAssetsIAS
                                {
                                    public long CapitalAdvanc { get; set; }
                                    public long AdvancOthCapital { get; set; }

                                    /// <summary>
                                    /// When this list is null, the key is dropped, while
                                    /// CapitalAdvanc and AdvancOthCapital are still written as
                                    /// longs.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }

                                    public long OthersTotal { get; set; }
                                    /// <summary>
                                    /// A stored value that neither the list nor the two advance
                                    /// fields feed.
                                    /// </summary>
                                    public long TotalNonCurrAsst { get; set; }
                                    public long NonCurrAsstDueShrHldr { get; set; }

                                    public class OtherNonCurrAsstIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                }
                            }
                        }

                    }
                    /// <summary>
                    /// A sibling of NonCurrAssetsIAS inside AssetsIAS, not nested under
                    /// property-plant-equipment. Its FinancialAssetsIAS is a separate type with its
                    /// own InvestmentsIAS, TradeReceivablesIAS and LoansIAS.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {
                        /// <summary>
                        /// Both sub-objects are dropped when null, so a CurrentAssetsIAS with
                        /// neither part set is written as {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }

                        public class InventoriesIAS
                        {
                            public long RawMaterials { get; set; }
                            public long WorkInProgress { get; set; }
                            public long FinishedGoods { get; set; }
                            public long StockInTrade { get; set; }
                            public long StoresSpares { get; set; }
                            public long LooseTools { get; set; }
                            public long Others { get; set; }
                            /// <summary>
                            /// Stored, not summed from the seven categories above: with 100 in
                            /// RawMaterials and 50 in FinishedGoods, it still holds only what was
                            /// assigned.
                            /// </summary>
                            public long TotalInventories { get; set; }
                        }
                        /// <summary>
                        /// Unlike its non-current namesake, this class holds its sub-sections as
                        /// properties. A caller builds the tree top-down by creating this object
                        /// and assigning each part before serializing.
                        /// </summary>
                        public class FinancialAssetsIAS
                        {
                            /// <summary>
                            /// Each nested section is optional. When it is null, its whole JSON
                            /// object is omitted, including any totals it would have carried.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InvestmentsIAS Investments { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TradeReceivablesIAS TradeReceivables { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CashEquivalentsIAS CashEquivalents { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public LoansIAS Loans { get; set; }
                            public long OtherFinancialAsst { get; set; }
                            public long TotalFinancialAsst { get; set; }
                            public long CurrentTaxAsst { get; set; }
                            /// <summary>
                            /// Reached as FinancialAssets.OtherCurrentAssets rather than directly
                            /// from CurrentAssetsIAS. TotalCurrAsst lives inside it, so that figure
                            /// appears in the output only when this object is non-null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }

                            /// <summary>
                            /// Holds only flat longs, with OtherInvestment as a single amount. The
                            /// non-current InvestmentsIAS uses the same member name for a list of
                            /// described entries, so code written for one does not compile against
                            /// the other.
                            /// </summary>
                            public class InvestmentsIAS
                            {
                                public long ListedEquities { get; set; }
                                public long UnListedEquities { get; set; }
                                /// <summary>
                                /// Stored value; no code here adds ListedEquities and
                                /// UnListedEquities into it.
                                /// </summary>
                                public long Total { get; set; }
                                public long InvstPrfShares { get; set; }
                                public long InvstGovtTrust { get; set; }
                                public long InvstInDebenture { get; set; }
                                public long InvstInMutualFunds { get; set; }
                                public long InvstInPartnershpFirm { get; set; }
                                public long OtherInvestment { get; set; }
                                public long TotalCurrentInvst { get; set; }
                            }
                            public class TradeReceivablesIAS
                            {
                                public long SecuredConsGoods { get; set; }
                                public long UnSecuredConsGoods { get; set; }
                                public long Doubtful { get; set; }
                                public long TotalTradeReceivbls { get; set; }
                            }
                            /// <summary>
                            /// The only current-asset section with a described-entries list.
                            /// OthersTotal and TotalCashEquivalents are independent of that list
                            /// and of the three cash fields.
                            /// </summary>
                            public class CashEquivalentsIAS
                            {
                                public long BalancesWithBanks { get; set; }
                                public long ChequeDraftsInHand { get; set; }
                                public long CashOnHand { get; set; }
                                /// <summary>
                                /// When null, the key is omitted; an empty list is written as []
                                /// and leaves OthersTotal untouched.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherCashDtlsIAS> OtherCashDtls { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalCashEquivalents { get; set; }
                                public long BankBalanceOther { get; set; }

                                public class OtherCashDtlsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }
                            /// <summary>
                            /// It has the same members as the non-current LoansIAS, yet the two
                            /// types, and their nested OtherLoansIAS types, are not
                            /// interchangeable.
                            /// </summary>
                            public class LoansIAS
                            {
                                public long SecurityDepsts { get; set; }
                                public long LoansRltdParties { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherLoansIAS> OtherLoans { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalLoans { get; set; }
                                public long LoansBPPurpose { get; set; }
                                public long LoansNotBPPurpose { get; set; }
                                public long LoansToShrHolders { get; set; }

                                public class OtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }
                            public class OtherCurrentAssetsIAS
                            {
                                public long AdvancOthCapital { get; set; }

                                /// <summary>
                                /// When null, the key is dropped, but AdvancOthCapital and the
                                /// three totals below are still written because they are longs.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }

                                public long OthersTotal { get; set; }
                                public long TotalOthCurrentAsst { get; set; }
                                /// <summary>
                                /// Although this reads as a total for all current assets, it is
                                /// stored inside this nested class and is not computed from
                                /// inventories or the other financial sections.
                                /// </summary>
                                public long TotalCurrAsst { get; set; }

                                public class OthersCurrentAsstsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }
                        }
                    }
                }
            }


            // Profit and Loss Account (Manufacturing Account) - Schedule BP (Business Profession)
            public class ManufacturingAccountJSon
            {
                /// <summary>
                /// OpeningInventory and ClosingStock carry no NullValueHandling attribute, so when
                /// null they follow the serializer's own null setting. Under Newtonsoft defaults,
                /// that writes an explicit null instead of dropping the key.
                /// </summary>
                public OpeningInventoryJSon OpeningInventory { get; set; }
                public ClosingStockJSon ClosingStock { get; set; }
                /// <summary>
                /// Stored result; nothing here derives it from the opening and closing figures.
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Besides opening stock, it holds purchases, wages, direct costs and factory
            /// overheads, all as flat longs in one object.
            /// </summary>
            public class OpeningInventoryJSon
            {
                public long OpngStckRawMat { get; set; }
                public long OpngStckWrkinPrgrs { get; set; }
                public long OpngInvntryTotal { get; set; }
                public long Purchases { get; set; }
                public long DirectWages { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                public long OthDirectExpenses { get; set; }
                public long IndirectWages { get; set; }
                public long FactoryRentAndRates { get; set; }
                public long FactoryInsurance { get; set; }
                public long FactoryFuelAndPower { get; set; }
                public long FactoryGeneralExpenses { get; set; }
                public long DeprctnOfFactoryMachinery { get; set; }
                public long TotalFactoryOverheads { get; set; }
                /// <summary>
                /// Like OpngInvntryTotal and TotalFactoryOverheads, it is set independently and not
                /// summed from the fields above.
                /// </summary>
                public long TotalDebtsManfctrngAcc { get; set; }

            }
            public class ClosingStockJSon
            {

                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }

            // Profit and Loss Account (Trading Account) - Schedule BP (Business Profession)
            public class TradingAccountJSon
            {
                //Operating revenue
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                /// <summary>
                /// A null list drops the key and an empty one is written as [].
                /// OperatingRevenueTotal is unaffected either way.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                /// <summary>
                /// This property's type, ExciseCustomsVATJson, differs from the
                /// ExciseCustomsVATWithCustomJson held under DutyTaxPay, so the two places cannot
                /// share an instance.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                /// <summary>
                /// The sum noted beside this property is not computed anywhere in this class. The
                /// setter stores any value, so it matches that sum only if the caller assigns it
                /// so.
                /// </summary>
                public long TotRevenueFrmOperations { get; set; }    // SalesGrossReceiptsTotal + GrossRcptFromProfession    

                //Material consumption (Openning stock)
                public long ClsngStckOfFinishedStcks { get; set; }
                public long TardingAccTotCred { get; set; }     // TotRevenueFrmOperations + ClsngStckOfFinishedStcks (ClosingStock)
                public long OpngStckOfFinishedStcks { get; set; }

                // Direct Expenses
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                public long TotOthDirectExpenses { get; set; }
                /// <summary>
                /// TotOthDirectExpenses above is stored apart from this list and is not
                /// recalculated from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                /// <summary>
                /// DutyTaxPay only wraps one ExciseCustomsVAT member. A null wrapper omits the key,
                /// while a wrapper whose inner value is null is written as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }

                // Cost of Goods Produced from MA 
                public long GoodsCostPrdcdFrmMA { get; set; }

                /// <summary>
                /// Stored, not derived from the revenue, stock or expense fields of this class.
                /// </summary>
                public long GrossProfitFrmBusProf { get; set; }

                //Intraday Trading Turnover and Income
                public long IntradayTradingTurnOver { get; set; }
                /// <summary>
                /// The intraday figures stand apart; no property here adds them into
                /// GrossProfitFrmBusProf or any trading total.
                /// </summary>
                public long IntradayTradingIncome { get; set; }

                /// <summary>
                /// Name and amount pairs. Duplicate names are allowed and stay as separate entries.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }

                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Exists only to nest the excise data one level deeper under DutyTaxPay in the
                /// JSON.
                /// </summary>
                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }
            }

            //Part A PL Main 
            public class PARTA_PLJSon
            {
                /// <summary>
                /// Credits and debits are separate optional objects. Either may be null and is then
                /// left out, while the long fields of this class are still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }
                //44AE
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }//NatureofBusiness S.44AE (Maximum 4)
                /// <summary>
                /// The maximum of four noted for NatOfBus44AE is not enforced by the List type, and
                /// this list likewise takes any count of goods entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// Stored as given; not derived from HoldingPeriod or any other field of the
                /// GoodsDtlsUs44AE entries.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                /// <summary>
                /// Both presumptive totals are independent longs; neither is summed from the
                /// PresumptiveIncome values in the list.
                /// </summary>
                public long TotalPrsumptvIncUs44E { get; set; }

                //44AD/44ADA
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }    //NoBooksOfAccPL
                /// <summary>
                /// It has no NullValueHandling attribute, unlike the list above it, so a null here
                /// follows the serializer's null setting rather than being dropped.
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }    //NoBooksOfAccPL

                /// <summary>
                /// All three members are plain strings with no conditional-serialization hook, so
                /// null values follow the serializer's null setting.
                /// </summary>
                public class NatOfBus44AEJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }
                public class GoodsDtlsUs44AEJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    /// <summary>
                    /// An unvalidated string; nothing here limits which flag values it may hold.
                    /// </summary>
                    public string OwnedLeasedHiredFlag { get; set; }
                    public long TonnageCapacity { get; set; }
                    public long HoldingPeriod { get; set; }
                    public long PresumptiveIncome { get; set; }
                }
                /// <summary>
                /// Section is free text. Entries for the same Section are not merged, and
                /// NoBooksOfAccPL is not built from them.
                /// </summary>
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { get; set; }
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }
                public class NoBooksOfAccPLJson
                {
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }
            }

            /// <summary>
            /// TotCreditsToPL is stored, not computed as GrossProfitTrnsfFrmTrdAcc plus
            /// OthIncome.TotOthIncome.
            /// </summary>
            public class CreditsToPLJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            public class OthIncomeJSon
            {
                public long RentInc { get; set; }
                public long Comissions { get; set; }
                public long Dividends { get; set; }
                public long InterestInc { get; set; }
                public long ProfitOnSaleFixedAsset { get; set; }
                public long ProfitOnInvChrSTT { get; set; }
                public long ProfitOnOthInv { get; set; }
                public long ProfitOnCurrFluct { get; set; }
                public long ProfitOnCnvInvntryToCapAsst { get; set; }
                public long ProfitOnAgriIncome { get; set; }
                /// <summary>
                /// A null list drops the key. MiscOthIncome and TotOthIncome below are independent
                /// of its entries and of the named income lines.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }

                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Both members are optional wrappers, so with both null the debits section is written
            /// as {}.
            /// </summary>
            public class DebitsToPLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitPlAcntJSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxProvApprJSon TaxProvAppr { get; set; }
            }

            public partial class DebitPlAcntJSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                /// <summary>
                /// The nested detail objects in this class (employee, insurance, commission,
                /// royalty, professional, rates and interest) disappear from the output when null,
                /// while the surrounding long fields are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EmployeeCompJSon EmployeeComp { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CommissionExpdrDtlsJSo CommissionExpdrDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RoyalityDtlsJSon RoyalityDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfessionalConstDtlsJSon ProfessionalConstDtls { get; set; }
                public long HotelBoardLodge { get; set; }
                public long TravelExp { get; set; }
                public long ForeignTravelExp { get; set; }
                public long ConveyanceExp { get; set; }
                public long TelephoneExp { get; set; }
                public long GuestHouseExp { get; set; }
                public long ClubExp { get; set; }
                public long FestivalCelebExp { get; set; }
                public long Scholarship { get; set; }
                public long Gift { get; set; }
                public long Donation { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RatesTaxesPaysJSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                /// <summary>
                /// OtherExpenses below is a separate long and is not computed from these entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }

                /// <summary>
                /// When null, the whole bad-debt detail block is omitted. ProvForBadDoubtDebt and
                /// OthProvisionsExpdr are still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }

                /// <summary>
                /// Stored figure; not derived from any expense field above.
                /// </summary>
                public long PBIDTA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }   //InterestExpdrt
                /// <summary>
                /// Neither this nor PBT is calculated here; nothing subtracts DepreciationAmort or
                /// interest from PBIDTA.
                /// </summary>
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }


                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }


                public partial class BadDebtDtlsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                    /// <summary>
                    /// Held apart from BadDebtAmtDtls and not recomputed when entries change.
                    /// </summary>
                    public long BadDebtAmtDtlsTotal { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

                    public long OthersPANNotAvlblDtlTotal { get; set; }

                    /// <summary>
                    /// BadDebt below is not recomputed from the two list totals or from this
                    /// amount; each is stored as assigned.
                    /// </summary>
                    public long OthersAmtLt1Lakh { get; set; }
                    public long BadDebt { get; set; }

                    /// <summary>
                    /// Each entry carries a PAN and an optional Aadhaar, and only Aadhaar has a
                    /// serialization hook.
                    /// </summary>
                    public class BadDebtAmtDtlsJson
                    {
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls this while writing and omits the Aadhaar key when
                        /// it returns false. For null or "", string.IsNullOrEmpty is true and the
                        /// key is dropped; for a single space it is false and the value is written.
                        /// It has no effect on reading.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {

                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// PAN and Amount have no hook, so they are written even when PAN is null
                        /// or empty.
                        /// </summary>
                        public long Amount { get; set; }
                    }

                    public partial class OthersPANNotAvlblDtlJson
                    {
                        /// <summary>
                        /// Name, FlatDoorBlockNumber, TownCityDistrict, StateCode, CountryCode and
                        /// ZipCode have no hook and are always written. PremisesBuildingName,
                        /// RoadStreetPostOffice and AreaLocality are dropped when null or empty.
                        /// </summary>
                        public string Name { get; set; }
                        public string FlatDoorBlockNumber { get; set; }

                        public string PremisesBuildingName { get; set; }
                        /// <summary>
                        /// Newtonsoft finds this hook by matching "ShouldSerialize" plus the exact
                        /// property name, so renaming the property without renaming the method
                        /// makes the value always written.
                        /// </summary>
                        public bool ShouldSerializePremisesBuildingName()
                        {

                            if (string.IsNullOrEmpty(PremisesBuildingName))
                                return false;
                            else
                                return true;
                        }

                        public string RoadStreetPostOffice { get; set; }
                        /// <summary>
                        /// Same pattern: it returns false for null or "", so RoadStreetPostOffice
                        /// is left out of the written JSON.
                        /// </summary>
                        public bool ShouldSerializeRoadStreetPostOffice()
                        {

                            if (string.IsNullOrEmpty(RoadStreetPostOffice))
                                return false;
                            else
                                return true;
                        }

                        public string AreaLocality { get; set; }

                        /// <summary>
                        /// Returns false for null or "", dropping AreaLocality from the output;
                        /// whitespace-only text is still written.
                        /// </summary>
                        public bool ShouldSerializeAreaLocality()
                        {
                            if (string.IsNullOrEmpty(AreaLocality))
                                return false;
                            else
                                return true;
                        }

                        public string TownCityDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Held as a string, so leading zeros survive a round trip, and it is
                        /// written even when empty.
                        /// </summary>
                        public string ZipCode { get; set; }
                    }

                }
            }
        }
    }
}
