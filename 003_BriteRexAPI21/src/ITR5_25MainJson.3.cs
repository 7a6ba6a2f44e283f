/*
 * Declares nested data classes whose public properties Newtonsoft.Json writes to and reads from a
 * nested JSON object, with one class for each JSON object and one property for each key. Amounts
 * are long, so an unset amount holds 0 and is written as 0 under default serializer settings.
 * Lists and a few objects carry NullValueHandling.Ignore, so a null one is left out of the output,
 * and several properties have ShouldSerialize methods that Json.NET calls to drop empty values. No
 * property computes anything: totals and derived figures are plain settable values, so the code
 * that fills an instance must set each total to match its parts before serializing.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_BSJson
                {
                    public partial class FundApplyJson
                    {
                        public partial class CurrAssetLoanAdvJson
                        {
                            public partial class CurrLiabilitiesProvJson
                            {
                                public partial class CurrLiabilitiesJson
                                {
                                    /// <summary>
                                    /// The three amounts are serialized exactly as assigned.
                                    /// TotalSundryCreditors is not derived from the other two, so
                                    /// with OutstandindMorethanOneYr 500 and Others 300 the caller
                                    /// must set it to 800 itself. Property names become the JSON
                                    /// keys character for character, so renaming one changes the
                                    /// key in the output.
                                    /// </summary>
                                    public class SundryCreditorDtlsJson
                                    {
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }
                                }
                            }
                            /// <summary>
                            /// LoanAdvIncluded has no NullValueHandling attribute, so if it is left
                            /// null it is written as a JSON null instead of being omitted, unless
                            /// the serializer settings say otherwise. TotLoanAdv is stored, not
                            /// summed.
                            /// </summary>
                            public class LoanAdvJson
                            {
                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                public long TotLoanAdv { get; set; }
                                public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                                /// <summary>
                                /// Holds two separate amounts. No code here links their sum to
                                /// TotLoanAdv in the containing class.
                                /// </summary>
                                public class LoanAdvIncludedJson
                                {
                                    public long PurposeOFBusOrProf { get; set; }
                                    public long NotForPurposeOFBusOrProf { get; set; }
                                }
                            }
                            /// <summary>
                            /// Combines three nested objects with two flat amounts. Each nested
                            /// object that is left unassigned serializes as null, and TotCurrAsset
                            /// is only the value the caller stores.
                            /// </summary>
                            public class CurrAssetJson
                            {
                                public InventoriesJson Inventories { get; set; }
                                public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                public CashOrBankBalJson CashOrBankBal { get; set; }
                                public long OthCurrAsset { get; set; }
                                public long TotCurrAsset { get; set; }

                                /// <summary>
                                /// TotCashOrBankBal is a stored field, so changing BankBal or
                                /// CashinHand does not update it.
                                /// </summary>
                                public class CashOrBankBalJson
                                {
                                    public long BankBal { get; set; }
                                    public long CashinHand { get; set; }
                                    public long Others { get; set; }
                                    public long TotCashOrBankBal { get; set; }
                                }
                                /// <summary>
                                /// Has the same shape as the creditor class but is a distinct type,
                                /// so an instance of one cannot be assigned where the other is
                                /// expected.
                                /// </summary>
                                public class SundryDebtorDtlsJson
                                {
                                    public long OutstandindMorethanOneYr { get; set; }
                                    public long Others { get; set; }
                                    public long TotalSundryDebtors { get; set; }
                                }
                                /// <summary>
                                /// Seven component amounts and a stored total. TotInventries must
                                /// be kept in step with the components by whoever fills the object,
                                /// because nothing here adds them up.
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
                                    public long TotInventries { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// LongTermInv and ShortTermInv are nested objects without
                        /// NullValueHandling.Ignore, so an unset one appears as null next to
                        /// TotInvestments.
                        /// </summary>
                        public class InvestmentsJson
                        {
                            public LongTermInvJson LongTermInv { get; set; }
                            public ShortTermInvJson ShortTermInv { get; set; }
                            public long TotInvestments { get; set; }

                            /// <summary>
                            /// Has the same amounts as the long-term class except InvInProperty.
                            /// Its totals field is TotShortTermInv, so the two classes do not share
                            /// a key for their totals.
                            /// </summary>
                            public class ShortTermInvJson
                            {
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotShortTermInv { get; set; }

                                /// <summary>
                                /// This EquityInstrumentsJson is nested in ShortTermInvJson and is
                                /// a different type from the one in LongTermInvJson, even though
                                /// their members match. Code that moves figures between them has to
                                /// copy property by property. Both produce the same JSON shape.
                                /// </summary>
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                            }
                            /// <summary>
                            /// InvInProperty is the one amount here with no counterpart in the
                            /// short-term class. TotLongTermInv is stored as given.
                            /// </summary>
                            public class LongTermInvJson
                            {
                                public long InvInProperty { get; set; }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotLongTermInv { get; set; }

                                /// <summary>
                                /// Shares its name with the short-term nested class but is scoped
                                /// to LongTermInvJson, so the two are referred to by their
                                /// enclosing class to tell them apart.
                                /// </summary>
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }

                                }
                            }
                        }
                        /// <summary>
                        /// NetBlock and TotFixedAsset are plain values. With GrossBlock 1000 and
                        /// Depreciation 200, nothing sets NetBlock to 800, so the caller must
                        /// assign it.
                        /// </summary>
                        public class FixedAssetJson
                        {
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long TotFixedAsset { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Declared directly inside ITR5Json, beside the balance-sheet classes rather than
                /// inside them, so it serializes under whatever property of ITR5Json refers to it.
                /// CostOfGoodsPrdcd is stored, not calculated from the two nested objects.
                /// </summary>
                public class ManufacturingAccountJson
                {
                    public OpeningInventoryJson OpeningInventory { get; set; }
                    public ClosingStockJson ClosingStock { get; set; }
                    public long CostOfGoodsPrdcd { get; set; }
                    /// <summary>
                    /// ClsngStckTotal does not add up the raw-material and work-in-progress figures
                    /// itself.
                    /// </summary>
                    public class ClosingStockJson
                    {
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        public long ClsngStckTotal { get; set; }
                    }
                    /// <summary>
                    /// Holds more than opening stock: purchases, wages, direct expenses and factory
                    /// overheads are flat amounts on the same object. TotalFactoryOverheads and
                    /// TotalDebtsManfctrngAcc are stored values with no link to the fields listed
                    /// before them.
                    /// </summary>
                    public class OpeningInventoryJson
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
                        public long TotalDebtsManfctrngAcc { get; set; }
                    }
                }
                /// <summary>
                /// Scalar properties are interleaved with nested class declarations. A class
                /// declaration between properties adds no key to the JSON, because only properties
                /// are serialized.
                /// </summary>
                public class TradingAccountJson
                {

                    public long SaleOfGoods { get; set; }
                    public long SaleOfServices { get; set; }
                    /// <summary>
                    /// When this list is null the key is omitted entirely, but an empty list is
                    /// still written as an empty JSON array. Leave it null to suppress the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

                    /// <summary>
                    /// OperatingRevenueTotal is not summed from SaleOfGoods, SaleOfServices or the
                    /// list entries, so it must be set alongside them.
                    /// </summary>
                    public long OperatingRevenueTotal { get; set; }
                    public long SalesGrossReceiptsTotal { get; set; }
                    public long GrossRcptFromProfession { get; set; }
                    /// <summary>
                    /// The property name ExciseCustomsVAT is reused under DutyTaxPayJson with a
                    /// different class that has three extra amounts. The received and payable
                    /// blocks therefore cannot be assigned to each other.
                    /// </summary>
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
                    public long TotRevenueFrmOperations { get; set; }
                    public long ClsngStckOfFinishedStcks { get; set; }
                    public long TardingAccTotCred { get; set; }
                    /// <summary>
                    /// Each list entry writes its name and amount. A null OperatingRevenueName is
                    /// written as null because no ShouldSerialize method guards it.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }

                    /// <summary>
                    /// Nine amounts with a stored total. Unlike the payable class, it has no
                    /// customs, countervailing or special additional duty fields.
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

                    public long OpngStckOfFinishedStcks { get; set; }
                    public long Purchases { get; set; }
                    public long DirectExpenses { get; set; }
                    public long CarriageInward { get; set; }
                    public long PowerAndFuel { get; set; }
                    /// <summary>
                    /// Follows the same rule as the other revenue list: null omits the key, while
                    /// an empty list writes an empty array. DirectExpensesTotal is not computed
                    /// from these entries.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

                    public long DirectExpensesTotal { get; set; }
                    /// <summary>
                    /// Adds a wrapper level, so the payable amounts sit one object deeper in the
                    /// JSON, under DutyTaxPay and then ExciseCustomsVAT. If DutyTaxPay is left
                    /// null, a null is written in its place.
                    /// </summary>
                    public DutyTaxPayJson DutyTaxPay { get; set; }
                    #region class DutyTaxPayJson
                    public class DutyTaxPayJson
                    {
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }
                    #endregion
                    #region class ExciseCustomsVATPayableJson
                    /// <summary>
                    /// Holds the receive-side amounts plus CustomDuty, CounterVailDuty and
                    /// SplAddDuty. TotExciseCustomsVAT is not derived from them.
                    /// </summary>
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
                    public class OtherDirectExpensesJson
                    {
                        public string NatureOfDirectExpense { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// These four amounts are stored as assigned. GrossProfitFrmBusProf is not
                    /// worked out from the revenue and expense fields above it.
                    /// </summary>
                    public long GoodsCostPrdcdFrmMA { get; set; }
                    public long GrossProfitFrmBusProf { get; set; }
                    public long IntradayTradingTurnOver { get; set; }
                    public long IntradayTradingIncome { get; set; }
                }
                public partial class PARTA_PLJson
                {
                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }
                    /// <summary>
                    /// The three nature-of-business lists and the goods list each carry
                    /// NullValueHandling.Ignore, so any of them left null is omitted from the
                    /// output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    /// <summary>
                    /// The two presumptive-income objects have no NullValueHandling attribute, so
                    /// an unset one is written as null.
                    /// </summary>
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                    /// <summary>
                    /// Flat amounts and counts on the profit and loss object. The totals among them
                    /// are stored values, not sums.
                    /// </summary>
                    public long TotalNumOfMonths { get; set; }
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    /// <summary>
                    /// Serialized as null when unassigned, because no attribute suppresses it.
                    /// </summary>
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    public long NetIncomeFrmSpecActivity { get; set; }

                    /// <summary>
                    /// Fields come in two parallel sets, the second marked with the Prf suffix.
                    /// TotBusinessProfession is only the value assigned, so with NetProfit 400 and
                    /// NetProfitPrf 100 nothing sets it to 500.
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

                    /// <summary>
                    /// Each entry is written as given. OwnedLeasedHiredFlag is a free string with
                    /// no checking here, so any text assigned to it reaches the JSON unchanged.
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
                    /// Only Description is conditional. NameOfBusiness and CodeAE are written even
                    /// when null.
                    /// </summary>
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Json.NET finds a public bool method named ShouldSerialize followed by a
                        /// property name and calls it before writing that property. Here a null or
                        /// empty Description makes it return false and the key is dropped, while a
                        /// string of spaces is still written. Renaming this method or the property
                        /// breaks the pairing, and Description would then be written every time.
                        /// The method has no effect on reading JSON.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// Unlike the AD and AE classes, NameOfBusiness here is also conditional, so an
                    /// entry with both name and description empty serializes only CodeADA.
                    /// </summary>
                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        /// <summary>
                        /// Drops NameOfBusiness from the output when it is null or empty, using the
                        /// same naming convention as the description check.
                        /// </summary>
                        public bool ShouldSerializeNameOfBusiness()
                        {
                            if (string.IsNullOrEmpty(NameOfBusiness))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// CodeADA has no guard, so it is written even when null.
                        /// </summary>
                        public string CodeADA { get; set; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// Only Description is suppressed when empty. NameOfBusiness and CodeAD are
                    /// written as they are.
                    /// </summary>
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// Four turnover amounts and a stored total. Nothing here checks that the
                    /// mode-wise amounts add up to GrsReceipt.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {
                        public long GrsReceipt { get; set; }
                        public long GrsTrnOverBank44ADA { get; set; }
                        public long GrsTotalTrnOverInCash44ADA { get; set; }
                        public long GrsTrnOverAnyOthMode44ADA { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }
                    }

                    /// <summary>
                    /// Carries two extra amounts that the ADA class lacks. All seven are
                    /// independent stored values.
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

                    public partial class DebitsToPLJson
                    {
                        /// <summary>
                        /// DebitPlAcnt and TaxProvAppr have no NullValueHandling attribute, so
                        /// either one left unset appears as null.
                        /// </summary>
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }

                        /// <summary>
                        /// Each amount is stored as assigned. ProfitAfterTax and AmtAvlAppr are not
                        /// computed from the provision or carried-forward fields.
                        /// </summary>
                        public class TaxProvApprJson
                        {
                            public long ProvForCurrTax { get; set; }
                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }
                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            /// <summary>
                            /// A nested object with a single amount. If left null it is written as
                            /// null rather than as an object holding 0.
                            /// </summary>
                            public AppropriationsJson Appropriations { get; set; }

                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }

                            /// <summary>
                            /// Declared after the nested class but still a property of
                            /// TaxProvApprJson, so it serializes as a sibling of Appropriations.
                            /// Where it sits in the source does not change which object it belongs
                            /// to.
                            /// </summary>
                            public long PartnerAccBalTrf { get; set; }
                        }

                        public partial class DebitPlAcntJson
                        {
                            public long Freight { get; set; }
                            public long ConsumptionOfStores { get; set; }
                            public long PowerFuel { get; set; }
                            public long RentExpdr { get; set; }
                            public long RepairsBldg { get; set; }
                            public long RepairMach { get; set; }

                            /// <summary>
                            /// Most debit lines are flat long amounts written even when 0. The
                            /// nested objects among them serialize as null when unassigned.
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
                            /// <summary>
                            /// RatesTaxesPays wraps one nested object, so its amounts appear one
                            /// level deeper, under RatesTaxesPays and then ExciseCustomsVAT.
                            /// </summary>
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }
                            public class RatesTaxesPaysJson
                            {
                                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                            }
                            public long AuditFee { get; set; }
                            public long SalRemuneration { get; set; }
                            /// <summary>
                            /// A null list is omitted, while an empty list writes an empty array.
                            /// OtherExpenses below is a separate amount that is not summed from
                            /// these entries.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                            public class OtherExpensesDtlsJson
                            {
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }
                            public long OtherExpenses { get; set; }
                            /// <summary>
                            /// When BadDebtDtls is null the whole bad-debt block is left out. Once
                            /// it is set, its own lists are again left out only while they are
                            /// null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }
                            public class BadDebtDtlsJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                                public class BadDebtAmtDtlsJSon
                                {
                                    public string PAN { get; set; }
                                    /// <summary>
                                    /// Drops PAN when it is null or empty. Together with the
                                    /// Aadhaar check, an entry that has neither writes only Amount,
                                    /// and one that has only a PAN writes PAN and Amount.
                                    /// </summary>
                                    public bool ShouldSerializePAN()
                                    {
                                        if (string.IsNullOrEmpty(PAN))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public string Aadhaar { get; set; }
                                    /// <summary>
                                    /// Uses the same rule as the PAN check: null or empty omits the
                                    /// key, and any other string, including one of spaces, is
                                    /// written.
                                    /// </summary>
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if (string.IsNullOrEmpty(Aadhaar))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public long Amount { get; set; }
                                }
                                /// <summary>
                                /// Stored independently of the entries in BadDebtAmtDtls. For
                                /// entries of 100 and 250, nothing sets this to 350.
                                /// </summary>
                                public long BadDebtAmtDtlsTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                                /// <summary>
                                /// Name, FlatDoorBlockNumber, AreaLocality, TownCityDistrict,
                                /// StateCode and CountryCode are written even when null.
                                /// PremisesBuildingName, RoadStreetPostOffice and ZipCode are
                                /// dropped when null or empty, and PinCode is dropped when 0.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {
                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }
                                    public string PremisesBuildingName { get; set; }
                                    public bool ShouldSerializePremisesBuildingName()
                                    {
                                        if (string.IsNullOrEmpty(PremisesBuildingName))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public string RoadStreetPostOffice { get; set; }
                                    public bool ShouldSerializeRoadStreetPostOffice()
                                    {
                                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public string AreaLocality { get; set; }
                                    public string TownCityDistrict { get; set; }
                                    public string StateCode { get; set; }
                                    public string CountryCode { get; set; }
                                    public long PinCode { get; set; }
                                    /// <summary>
                                    /// PinCode is a long and cannot be null, so 0 stands for an
                                    /// absent value. A PinCode of 123456 is written, while 0 leaves
                                    /// the key out, so a real value of 0 can never be sent.
                                    /// </summary>
                                    public bool ShouldSerializePinCode()
                                    {
                                        if (PinCode != 0)
                                            return true;
                                        return false;

                                    }
                                    /// <summary>
                                    /// ZipCode is a separate string from PinCode, and each has its
                                    /// own check, so an entry can carry both, either or neither.
                                    /// </summary>
                                    public string ZipCode { get; set; }
                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (string.IsNullOrEmpty(ZipCode))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public long Amount { get; set; }
                                }
                                /// <summary>
                                /// OthersPANNotAvlblDtlTotal, OthersAmtLt1Lakh and BadDebt are
                                /// stored amounts. None of them is totalled from the lists above.
                                /// </summary>
                                public long OthersPANNotAvlblDtlTotal { get; set; }
                                public long OthersAmtLt1Lakh { get; set; }

                                public long BadDebt { get; set; }
                            }

                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }
                            /// <summary>
                            /// Stored as assigned. It is not computed from the expense lines listed
                            /// before it.
                            /// </summary>
                            public long PBIDTA { get; set; }
                            /// <summary>
                            /// Left out of the output when null. When set, its five amounts are
                            /// written, and InterestExpdr is not their computed sum.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }

                            public class InterestExpdrtDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long ResPartners { get; set; }
                                public long ResOthers { get; set; }
                                public long InterestExpdr { get; set; }
                            }

                            public long DepreciationAmort { get; set; }
                            /// <summary>
                            /// DepreciationAmort and PBT are plain values. PBT does not follow from
                            /// PBIDTA, interest and depreciation unless the caller sets it that
                            /// way.
                            /// </summary>
                            public long PBT { get; set; }
                        }
                    }
                }
            }
        }
    }
}
