/*
 * Defines the nested shapes that Newtonsoft.Json reads and writes for an ITR-5 return: fund
 * sources, fund application, manufacturing, trading and profit-and-loss sections. Nothing here
 * adds up or checks an amount. Each total, difference and per-section figure is a plain long that
 * the caller must set consistently with its parts before serializing. Each property name is used
 * as its JSON key exactly as written, so renaming a property changes the output. Parent objects
 * reach their sections through properties. A list marked to ignore nulls is omitted when null, and
 * ShouldSerialize methods omit text fields that are empty.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        #region ITR-5U_25Main Json

        public partial class ITRJson
        {
            #region ITR-5 Class

            public partial class ITR5Json
            {
                public partial class PARTA_BSJson
                {
                    #region Fund Source Calculation

                    public partial class FundSrcJson
                    {
                        public partial class LoanFundsJson
                        {
                            public partial class UnsecrLoanJson
                            {

                                #region Rupee Loan

                                /// <summary>
                                /// Loan amounts split by lender. TotRupeeLoan is stored as given
                                /// and never derived from FrmBank, FrmPersonSpcfdUs40A2b and
                                /// FrmOthrs. For example, with 500, 200 and 300 in the parts, the
                                /// caller must set 1000 itself if the total is to match.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    /// <summary>
                                    /// On deserialization a missing key leaves this at 0, so after
                                    /// reading, an absent amount can't be told apart from an
                                    /// explicit zero. The same holds for every long property in
                                    /// these types.
                                    /// </summary>
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                                #endregion
                            }
                        }

                        #region Amount Advance By:Persons Specified Covered U/S.40A(2)(b)
                        /// <summary>
                        /// Advances split the same way as the rupee loan. TotalAdvances is a stored
                        /// figure that no code keeps in step with FrmPersonSpcfdUs40A2b and
                        /// FrmOthers.
                        /// </summary>
                        public class AdvancesJson
                        {
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                        #endregion
                    }

                    #endregion

                    #region No Books of Account (Balance Sheet)

                    /// <summary>
                    /// Four independent balance-sheet amounts. There is no total field, so each one
                    /// is written as its own key with 0 when unset.
                    /// </summary>
                    public class NoBooksOfAccBSJson
                    {
                        public long TotSundryDbtAmt { get; set; }
                        public long TotSundryCrdAmt { get; set; }
                        public long TotStkInTradAmt { get; set; }
                        public long CashBalAmt { get; set; }
                    }
                    #endregion

                    #region Fund Application for Year 
                    /// <summary>
                    /// Application-of-funds side. Sections B to E hang off FixedAsset, Investments,
                    /// CurrAssetLoanAdv and MiscAdjust. TotFundApply is a separate stored value
                    /// that nothing here ties to those sections.
                    /// </summary>
                    public class FundApplyJson
                    {
                        #region Fixed Assets [Section B]

                        /// <summary>
                        /// Fixed-asset block. NetBlock and TotFixedAsset are stored, not computed.
                        /// If NetBlock is meant as gross less depreciation, then GrossBlock 1000
                        /// and Depreciation 250 need NetBlock set to 750 by the caller.
                        /// </summary>
                        public class FixedAssetJson
                        {
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long TotFixedAsset { get; set; }
                        }
                        #endregion

                        /// <summary>
                        /// Null until assigned. With no ignore attribute, Newtonsoft writes it as
                        /// null unless the serializer's settings drop nulls. After reading JSON
                        /// without this key it stays null, so code must check it before reaching
                        /// GrossBlock or the other fields.
                        /// </summary>
                        public FixedAssetJson FixedAsset { get; set; }

                        #region Investments [Section C]
                        /// <summary>
                        /// Section C container. Long-term and short-term holdings sit in their own
                        /// objects. TotInvestments is stored beside them rather than summed from
                        /// TotLongTermInv and TotShortTermInv.
                        /// </summary>
                        public class InvestmentsJson
                        {
                            #region Long Term Investments
                            /// <summary>
                            /// Long-term holdings. InvInProperty appears only here, not in the
                            /// short-term type. TotLongTermInv is whatever the caller assigns.
                            /// </summary>
                            public class LongTermInvJson
                            {
                                public long InvInProperty { get; set; }
                                #region Equity Instruments of Private Companies and Foreign Companies
                                /// <summary>
                                /// Nested inside LongTermInvJson, this is a separate type from the
                                /// EquityInstrumentsJson in ShortTermInvJson despite the shared
                                /// name. Code that builds one must name it through its parent, and
                                /// the two cannot be assigned to each other. Total is not summed
                                /// from ListedEquities and UnListedEquities.
                                /// </summary>
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                /// <summary>
                                /// Null unless assigned. The equity split is written under the
                                /// EquityInstruments key inside the long-term object.
                                /// </summary>
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                #endregion
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotLongTermInv { get; set; }
                            }
                            #endregion

                            #region Short Term Investments

                            /// <summary>
                            /// Same keys as the long-term type except InvInProperty, which is
                            /// absent here. A short-term object therefore never emits that key.
                            /// </summary>
                            public class ShortTermInvJson
                            {
                                #region Equity Instruments of Private Companies and Foreign Companies
                                /// <summary>
                                /// Distinct type that only matches the long-term
                                /// EquityInstrumentsJson in shape. Changing one does not change the
                                /// other.
                                /// </summary>
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                #endregion
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotShortTermInv { get; set; }
                            }
                            #endregion

                            /// <summary>
                            /// The two holding objects and TotInvestments are independent. Setting
                            /// only the total leaves both nested objects null in the output.
                            /// </summary>
                            public LongTermInvJson LongTermInv { get; set; }
                            public ShortTermInvJson ShortTermInv { get; set; }
                            public long TotInvestments { get; set; }

                        }
                        #endregion

                        public InvestmentsJson Investments { get; set; }

                        #region Current Assets, Loans and Advances [Section D]

                        /// <summary>
                        /// Section D. It holds current assets and loans and advances, their stored
                        /// combined figure TotCurrAssetLoanAdv, and the liabilities side.
                        /// NetCurrAsset is assigned by the caller. If it is meant as assets less
                        /// liabilities, then 900 in TotCurrAssetLoanAdv and 400 in
                        /// TotCurrLiabilitiesProvision call for 500.
                        /// </summary>
                        public class CurrAssetLoanAdvJson
                        {
                            #region Current Assets
                            /// <summary>
                            /// Current assets grouped as inventories, debtors and cash or bank.
                            /// OthCurrAsset and TotCurrAsset are flat amounts beside the three
                            /// nested objects.
                            /// </summary>
                            public class CurrAssetJson
                            {
                                #region Inventories
                                /// <summary>
                                /// Seven inventory categories plus a stored total. No code sums
                                /// RawMatl through Others into the total field.
                                /// </summary>
                                public class InventoriesJson
                                {
                                    public long RawMatl { get; set; }
                                    public long WorkInProgress { get; set; }
                                    public long FinOrTradGood { get; set; }
                                    public long StkInTrade { get; set; }
                                    public long StoresConsumables { get; set; }
                                    public long LooseTools { get; set; }
                                    public long Others { get; set; }
                                    /// <summary>
                                    /// The JSON key is this exact name, so any rename changes what
                                    /// consumers of the JSON receive.
                                    /// </summary>
                                    public long TotInventries { get; set; }
                                }
                                public InventoriesJson Inventories { get; set; }
                                #endregion

                                #region SundrayDebtors
                                /// <summary>
                                /// Debtors split by age with a stored total. The JSON key
                                /// OutstandindMorethanOneYr is kept exactly as spelled here, and
                                /// the creditor type below uses the same key.
                                /// </summary>
                                public class SundryDebtorDtlsJson
                                {
                                    public long OutstandindMorethanOneYr { get; set; }
                                    public long Others { get; set; }
                                    public long TotalSundryDebtors { get; set; }
                                }
                                public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                #endregion

                                #region CashOrBankBalance
                                /// <summary>
                                /// Bank, cash and other balances. TotCashOrBankBal is not derived
                                /// from them.
                                /// </summary>
                                public class CashOrBankBalJson
                                {
                                    public long BankBal { get; set; }
                                    public long CashinHand { get; set; }
                                    public long Others { get; set; }
                                    public long TotCashOrBankBal { get; set; }
                                }
                                public CashOrBankBalJson CashOrBankBal { get; set; }
                                #endregion

                                public long OthCurrAsset { get; set; }
                                /// <summary>
                                /// Stored total for current assets. Nothing ties it to Inventories,
                                /// SundryDebtorDtls, CashOrBankBal or OthCurrAsset.
                                /// </summary>
                                public long TotCurrAsset { get; set; }

                            }
                            #endregion

                            public CurrAssetJson CurrAsset { get; set; }

                            #region Loans and Advances
                            /// <summary>
                            /// Loans and advances. AdvRecoverable, Deposits and BalWithRevAuth are
                            /// flat amounts, and TotLoanAdv is stored separately from them.
                            /// </summary>
                            public class LoanAdvJson
                            {
                                #region Loan and Advances Included
                                /// <summary>
                                /// Splits the included loans and advances by whether they serve
                                /// business or profession. It has no total field of its own.
                                /// </summary>
                                public class LoanAdvIncludedJson
                                {
                                    public long PurposeOFBusOrProf { get; set; }
                                    public long NotForPurposeOFBusOrProf { get; set; }
                                }
                                public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                                #endregion

                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                public long TotLoanAdv { get; set; }
                            }
                            #endregion
                            public LoanAdvJson LoanAdv { get; set; }
                            /// <summary>
                            /// Stored combined figure for current assets and loans and advances. It
                            /// is not computed from TotCurrAsset and TotLoanAdv.
                            /// </summary>
                            public long TotCurrAssetLoanAdv { get; set; }

                            #region Current Liabilities & Provisions
                            /// <summary>
                            /// Liabilities side of Section D. It pairs current liabilities with
                            /// provisions and adds TotCurrLiabilitiesProvision, which the caller
                            /// sets.
                            /// </summary>
                            public class CurrLiabilitiesProvJson
                            {
                                #region Current Liabilities
                                public class CurrLiabilitiesJson
                                {
                                    /// <summary>
                                    /// Creditors split by age with a stored total. It mirrors the
                                    /// debtor type's keys but is a separate nested class.
                                    /// </summary>
                                    public class SundryCreditorDtlsJson
                                    {
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }

                                    public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
                                    public long LiabForLeasedAsset { get; set; }
                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    /// <summary>
                                    /// Stored total for current liabilities. Nothing sums the
                                    /// creditor total and the other payable fields into it.
                                    /// </summary>
                                    public long TotCurrLiabilities { get; set; }

                                }
                                #endregion

                                public CurrLiabilitiesJson CurrLiabilities { get; set; }

                                #region Provisions
                                /// <summary>
                                /// Three provision amounts and a stored TotProvisions that the
                                /// caller keeps consistent.
                                /// </summary>
                                public class ProvisionsJson
                                {
                                    public long ITProvision { get; set; }
                                    public long ELSuperAnnGratProvision { get; set; }
                                    public long OthProvision { get; set; }
                                    public long TotProvisions { get; set; }
                                }
                                public ProvisionsJson Provisions { get; set; }
                                #endregion
                                public long TotCurrLiabilitiesProvision { get; set; }

                            }
                            #endregion
                            public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            /// <summary>
                            /// Written exactly as assigned. Changing any asset or liability field
                            /// leaves it stale until the caller sets it again.
                            /// </summary>
                            public long NetCurrAsset { get; set; }
                        }
                        #endregion

                        public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }

                        #region Miscellaneous and Other Adjustments  [Section E]

                        /// <summary>
                        /// Section E adjustments. TotMiscAdjust is a stored value, not the sum of
                        /// MiscExpndr, DefTaxAsset and AccumultedLosses.
                        /// </summary>
                        public class MiscAdjustJson
                        {
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }
                            public long TotMiscAdjust { get; set; }
                        }
                        #endregion

                        public MiscAdjustJson MiscAdjust { get; set; }
                        /// <summary>
                        /// Grand figure for fund application. It is serialized as assigned whether
                        /// or not it matches the section totals.
                        /// </summary>
                        public long TotFundApply { get; set; }
                    }

                    #endregion
                }

                #region Manufacturing Account
                /// <summary>
                /// Manufacturing account. Despite its name, OpeningInventory carries opening stock,
                /// purchases, wages, direct expenses and factory overheads. ClosingStock is
                /// deducted from that side by whoever fills CostOfGoodsPrdcd. For example, debits
                /// of 1000 and closing stock of 200 give 800 if computed as their difference.
                /// </summary>
                public class ManufacturingAccountJson
                {
                    #region Opening Inventory
                    public class OpeningInventoryJson
                    {
                        public long OpngStckRawMat { get; set; }
                        public long OpngStckWrkinPrgrs { get; set; }
                        /// <summary>
                        /// Stored subtotal of the two opening-stock fields. It is not recomputed
                        /// from OpngStckRawMat and OpngStckWrkinPrgrs.
                        /// </summary>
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
                        /// <summary>
                        /// Stored subtotal for the factory overhead fields that precede it. No code
                        /// adds them.
                        /// </summary>
                        public long TotalFactoryOverheads { get; set; }
                        /// <summary>
                        /// Stored debit-side total for the manufacturing account. It is the
                        /// caller's figure, independent of the fields above.
                        /// </summary>
                        public long TotalDebtsManfctrngAcc { get; set; }

                    }
                    #endregion

                    public OpeningInventoryJson OpeningInventory { get; set; }

                    #region Closing Stock
                    public class ClosingStockJson
                    {
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        /// <summary>
                        /// Stored closing-stock total. It is not summed from raw material and work
                        /// in progress.
                        /// </summary>
                        public long ClsngStckTotal { get; set; }
                    }
                    #endregion
                    public ClosingStockJson ClosingStock { get; set; }

                    /// <summary>
                    /// Assigned directly. Nothing copies it into
                    /// TradingAccountJson.GoodsCostPrdcdFrmMA, so both must be set where both are
                    /// used.
                    /// </summary>
                    public long CostOfGoodsPrdcd { get; set; }
                }
                #endregion

                #region Trading Account Json
                /// <summary>
                /// Trading account. Revenue, the receivable duty breakdown, direct expenses, the
                /// payable duty breakdown and gross profit are all independent fields. No member
                /// derives GrossProfitFrmBusProf or any total from the others.
                /// </summary>
                public class TradingAccountJson
                {
                    #region Excise, Customs/VAT Receivables

                    /// <summary>
                    /// Receivable duties and taxes. It is a different type from
                    /// ExciseCustomsVATPayableJson, which adds CustomDuty, CounterVailDuty and
                    /// SplAddDuty.
                    /// </summary>
                    public class ExciseCustomsVATReceiveJson
                    {
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        public long TotExciseCustomsVAT { get; set; }
                    }
                    #endregion

                    public long SaleOfGoods { get; set; }
                    public long SaleOfServices { get; set; }
                    #region Operating Revenue
                    /// <summary>
                    /// One named operating-revenue line. The name is free text and is written as
                    /// null when unset, because it has no ShouldSerialize method.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null list leaves the key out entirely,
                    /// while an empty list is still written as []. Reading JSON without the key
                    /// leaves the property null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                    #endregion
                    /// <summary>
                    /// Not summed from OtherOperatingRevenueDtls. The caller must keep it in line
                    /// with the list amounts.
                    /// </summary>
                    public long OperatingRevenueTotal { get; set; }
                    public long SalesGrossReceiptsTotal { get; set; }
                    public long GrossRcptFromProfession { get; set; }
                    /// <summary>
                    /// Uses the same key name, ExciseCustomsVAT, as the payable breakdown under
                    /// DutyTaxPay. The two appear at different depths, so they do not collide.
                    /// </summary>
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
                    public long TotRevenueFrmOperations { get; set; }
                    public long ClsngStckOfFinishedStcks { get; set; }
                    /// <summary>
                    /// This key is emitted with the exact spelling shown, and the trading-account
                    /// credit total is stored here as given.
                    /// </summary>
                    public long TardingAccTotCred { get; set; }
                    public long OpngStckOfFinishedStcks { get; set; }
                    public long Purchases { get; set; }
                    public long DirectExpenses { get; set; }
                    public long CarriageInward { get; set; }
                    public long PowerAndFuel { get; set; }

                    /// <summary>
                    /// One free-text direct expense with its amount. The list of these is not added
                    /// into DirectExpensesTotal.
                    /// </summary>
                    public class OtherDirectExpensesJson
                    {
                        public string NatureOfDirectExpense { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Omitted from the output when null, written as [] when empty, same as the
                    /// operating-revenue list.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                    /// <summary>
                    /// Stored total for direct expenses. It is independent of DirectExpenses,
                    /// CarriageInward, PowerAndFuel and the OtherDirectExpenses list.
                    /// </summary>
                    public long DirectExpensesTotal { get; set; }

                    #region Customs/VAT Payable

                    public class ExciseCustomsVATPayableJson
                    {
                        public long CustomDuty { get; set; }
                        public long CounterVailDuty { get; set; }
                        public long SplAddDuty { get; set; }
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        public long TotExciseCustomsVAT { get; set; }
                    }
                    #endregion
                    /// <summary>
                    /// Wrapper that places the payable breakdown one level deeper. The shape
                    /// becomes DutyTaxPay → ExciseCustomsVAT → fields, and it is written as null
                    /// when DutyTaxPay is unset.
                    /// </summary>
                    public class DutyTaxPayJson
                    {
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }
                    public DutyTaxPayJson DutyTaxPay { get; set; }
                    /// <summary>
                    /// Separate from ManufacturingAccountJson.CostOfGoodsPrdcd. The caller carries
                    /// the value across if both should agree.
                    /// </summary>
                    public long GoodsCostPrdcdFrmMA { get; set; }
                    public long GrossProfitFrmBusProf { get; set; }
                    public long IntradayTradingTurnOver { get; set; }
                    public long IntradayTradingIncome { get; set; }

                }
                #endregion

                #region Profit and Loss Account and also Presumptive Income U/S 44AD/44ADA/44AE

                public partial class PARTA_PLJson
                {
                    #region Presumptive Income U/S 44AD
                    #region Nature Of Business
                    /// <summary>
                    /// Business-nature entry for the 44AD region. Only Description is dropped when
                    /// empty, so a null NameOfBusiness or CodeAD is still written as null.
                    /// </summary>
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Newtonsoft calls a public ShouldSerializeX method by name before writing
                        /// property X. Returning false for null or "" drops the key, so Description
                        /// "" yields an object with only NameOfBusiness and CodeAD.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description)) return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// A null list is left out of the JSON rather than written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    #endregion

                    /// <summary>
                    /// Turnover split by payment mode, with stored totals. TotPersumptiveInc44AD,
                    /// PersumptiveInc44AD6Per and PersumptiveInc44AD8Per are assigned values, not
                    /// computed from the turnover fields.
                    /// </summary>
                    public class PersumptiveInc44ADJson
                    {
                        public long GrsTrnOverOrReceipt { get; set; }
                        public long GrsTrnOverBank { get; set; }
                        public long GrsTotalTrnOverInCash { get; set; }
                        public long GrsTrnOverAnyOthMode { get; set; }
                        public long TotPersumptiveInc44AD { get; set; }
                        public long PersumptiveInc44AD6Per { get; set; }
                        public long PersumptiveInc44AD8Per { get; set; }
                    }
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
                    #endregion

                    #region Presumptive Income U/S 44ADA
                    #region Nature Of Business
                    /// <summary>
                    /// Unlike the 44AD and 44AE entry types, this one also drops NameOfBusiness
                    /// when it is null or empty. CodeADA is always written.
                    /// </summary>
                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        /// <summary>
                        /// Picked up by Newtonsoft through its name pattern. If the property is
                        /// renamed without renaming this method, the check is silently ignored and
                        /// the key is always written.
                        /// </summary>
                        public bool ShouldSerializeNameOfBusiness()
                        {
                            if (string.IsNullOrEmpty(NameOfBusiness)) return false;
                            else return true;
                        }
                        public string CodeADA { get; set; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description)) return false;
                            else return true;
                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                    #endregion
                    /// <summary>
                    /// Gross receipts for the 44ADA region, split by mode. TotPersumptiveInc44ADA
                    /// is stored as given.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {
                        public long GrsReceipt { get; set; }
                        public long GrsTrnOverBank44ADA { get; set; }
                        public long GrsTotalTrnOverInCash44ADA { get; set; }
                        public long GrsTrnOverAnyOthMode44ADA { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }
                    }
                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                    #endregion

                    #region Presumptive Income U/S 44AE
                    #region Nature Of Business
                    /// <summary>
                    /// Business-nature entry for the 44AE region. It keeps the 44AD rule: only an
                    /// empty Description is omitted.
                    /// </summary>
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description)) return false;
                            else return true;
                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                    #endregion
                    #region In respect of each goods carriage 

                    /// <summary>
                    /// One goods-carriage row. OwnedLeasedHiredFlag is free text with no check of
                    /// its value, and PresumptiveIncome per row is assigned rather than derived
                    /// from TonnageCapacity or HoldingPeriod.
                    /// </summary>
                    public class GoodsDtlsUs44AEJson
                    {
                        public string RegNumberGoodsCarriage { get; set; }
                        public string OwnedLeasedHiredFlag { get; set; }
                        public long TonnageCapacity { get; set; }
                        public long HoldingPeriod { get; set; }
                        public long PresumptiveIncome { get; set; }
                    }
                    /// <summary>
                    /// Omitted when null, so a return with no carriages can leave this unset rather
                    /// than assign an empty list.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                    #endregion

                    /// <summary>
                    /// Stored alongside the per-carriage rows. Nothing sums HoldingPeriod or
                    /// PresumptiveIncome across GoodsDtlsUs44AE into these totals.
                    /// </summary>
                    public long TotalNumOfMonths { get; set; }
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    #endregion

                    #region No Book of Account (in case of Proprietary Concern)  [For 44AD]
                    /// <summary>
                    /// Two parallel sets of the same figures, unsuffixed and with the Prf suffix,
                    /// plus TotBusinessProfession. None is derived. If NetProfit is meant as
                    /// GrossProfit less Expenses, then 600 and 150 call for 450.
                    /// </summary>
                    public class NoBooksOfAccPLJson
                    {
                        public long GrossReceipt { get; set; }
                        public long GrsRcptAccPayeeOrBankMode { get; set; }
                        public long GrsRcptOtherMode { get; set; }
                        public long GrossProfit { get; set; }
                        public long Expenses { get; set; }
                        public long NetProfit { get; set; }
                        public long GrossReceiptPrf { get; set; }
                        public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                        public long GrsRcptOtherModePrf { get; set; }
                        public long GrossProfitPrf { get; set; }
                        public long ExpensesPrf { get; set; }
                        public long NetProfitPrf { get; set; }
                        public long TotBusinessProfession { get; set; }
                    }
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    #endregion

                    /// <summary>
                    /// The four special-activity figures are independent. NetIncomeFrmSpecActivity
                    /// is whatever the caller sets, not GrossProfit less Expenditure.
                    /// </summary>
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    public long NetIncomeFrmSpecActivity { get; set; }

                    #region Debits to Profit and Loss Account
                    public partial class DebitsToPLJson
                    {
                        #region Debits To Profit AND Loss Account
                        public partial class DebitPlAcntJson
                        {
                            #region  Debits To Profit AND Loss Account

                            /// <summary>
                            /// Debit lines of the profit-and-loss account. Plain amounts sit beside
                            /// nested objects such as EmployeeComp and Insurances, each of which is
                            /// written as null when unassigned.
                            /// </summary>
                            public long Freight { get; set; }
                            public long ConsumptionOfStores { get; set; }
                            public long PowerFuel { get; set; }
                            public long RentExpdr { get; set; }
                            public long RepairsBldg { get; set; }
                            public long RepairMach { get; set; }
                            /// <summary>
                            /// A nested object under the EmployeeComp key. Reading JSON without
                            /// that key leaves it null, so code must check it before using its
                            /// fields.
                            /// </summary>
                            public EmployeeCompJson EmployeeComp { get; set; }
                            public InsurancesJson Insurances { get; set; }
                            public long StaffWelfareExp { get; set; }
                            public long Entertainment { get; set; }
                            public long Hospitality { get; set; }
                            public long Conference { get; set; }
                            public long SalePromoExp { get; set; }
                            public long Advertisement { get; set; }
                            public CommissionExpdrDtlsJson CommissionExpdrDtls { get; set; }
                            public RoyalityDtlsJson RoyalityDtls { get; set; }
                            public ProfessionalConstDtlsJson ProfessionalConstDtls { get; set; }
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
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }
                            public long AuditFee { get; set; }
                            public long SalRemuneration { get; set; }
                            /// <summary>
                            /// Itemized other expenses. The list is omitted when null and not added
                            /// into OtherExpenses below.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                            /// <summary>
                            /// Single stored amount for other expenses. It is kept separate from
                            /// the itemized OtherExpensesDtls list.
                            /// </summary>
                            public long OtherExpenses { get; set; }

                            #endregion

                        }
                        #endregion

                        #region Appropriations

                        /// <summary>
                        /// Tax provisions and appropriation of profit. AmtAvlAppr is stored rather
                        /// than computed. If it is meant as ProfitAfterTax plus BalBFPrevYr, then
                        /// 700 and 300 call for 1000.
                        /// </summary>
                        public class TaxProvApprJson
                        {
                            #region Appropriations
                            /// <summary>
                            /// Holds only the transfer to reserves. It is written as null under the
                            /// Appropriations key when unassigned.
                            /// </summary>
                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                            #endregion
                            #region loss during the year c/f to next year
                            public long ProvForCurrTax { get; set; }
                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }
                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            public AppropriationsJson Appropriations { get; set; }
                            public long PartnerAccBalTrf { get; set; }

                            #endregion

                        }
                        #endregion

                        /// <summary>
                        /// Both halves of the debit side are null until assigned. Either may be
                        /// written as null while the other is filled.
                        /// </summary>
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }

                    }
                    #endregion
                    /// <summary>
                    /// Carries the debit side under the DebitsToPL key. Reading JSON without it
                    /// leaves this null.
                    /// </summary>
                    public DebitsToPLJson DebitsToPL { get; set; }

                    /// <summary>
                    /// Carries the credit side under the CreditsToPL key, next to DebitsToPL. It is
                    /// null until assigned and then written as null like the other nested objects.
                    /// </summary>
                    public CreditsToPLJson CreditsToPL { get; set; }

                }

                #endregion
            }
            #endregion
        }

        #endregion
    }
}
