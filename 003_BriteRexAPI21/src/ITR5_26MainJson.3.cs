/*
 * Nested classes that mirror a JSON document of financial-statement amounts (asset-side balance
 * sheet blocks, manufacturing and trading accounts, and profit-and-loss details) for serialization
 * with Newtonsoft.Json. Every class holds only auto-properties of whole-number amounts, strings,
 * child objects or lists, so the JSON nesting comes from properties of child-object or list type,
 * not from where a class is declared. Each property name becomes its JSON key unchanged. Nothing
 * shown computes or checks any total, so whoever builds these objects must set each component and
 * each total. Null lists, the NonResidentPL object, and empty strings guarded by ShouldSerialize
 * methods are left out of the output.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
	public partial class ITR5_26MainJson
	{
		public partial class ITRJson{
			public partial class ITR5Json
			{
				public partial class PARTA_BSJson
				{
					/// <summary>
					/// Groups the asset-side blocks (fixed assets, investments, current assets with
					/// loans and advances, and miscellaneous adjustments) with the grand total
					/// TotFundApply. Each block is a child object that stays null until assigned,
					/// and nothing here suppresses null, so under default serializer settings an
					/// unassigned block is written as JSON null rather than omitted.
					/// </summary>
					public class FundApplyJson
					{
						public class FixedAssetJson
						{
							public long GrossBlock { get; set; }
							public long Depreciation { get; set; }
							public long NetBlock { get; set; }
							public long CapWrkProg { get; set; }
							/// <summary>
							/// TotFixedAsset is a plain stored value that keeps whatever was
							/// assigned. It is never recomputed from the four amounts above, so the
							/// caller must keep it consistent with them.
							/// </summary>
							public long TotFixedAsset { get; set; }
						}
						public FixedAssetJson FixedAsset { get; set; }
						public class InvestmentsJson
						{
							public class LongTermInvJson
							{
								/// <summary>
								/// All amounts in this file are long, so they hold whole numbers
								/// only. A value that has not been set serializes as 0, never as
								/// null or a missing key.
								/// </summary>
								public long InvInProperty { get; set; }
								/// <summary>
								/// This type is separate from the EquityInstrumentsJson nested in
								/// ShortTermInvJson even though the two share a name and members.
								/// An instance of one cannot be assigned to the other's property
								/// without copying its fields.
								/// </summary>
								public class EquityInstrumentsJson
								{
									public long ListedEquities { get; set; }
									public long UnListedEquities { get; set; }
									public long Total { get; set; }
								}
								public EquityInstrumentsJson EquityInstruments { get; set; }
								public long PreferenceShares { get; set; }
								public long GovtOrTrustSecurities { get; set; }
								public long DebenturesOrBonds { get; set; }
								public long MutualFunds { get; set; }
								public long Others { get; set; }
								/// <summary>
								/// TotLongTermInv is stored, not summed from the holdings above it.
								/// Likewise, TotInvestments further down is not derived from the
								/// long-term and short-term totals.
								/// </summary>
								public long TotLongTermInv { get; set; }
							}
							public LongTermInvJson LongTermInv { get; set; }
							public class ShortTermInvJson
							{
								public class EquityInstrumentsJson
								{
									public long ListedEquities { get; set; }
									public long UnListedEquities { get; set; }
									public long Total { get; set; }
								}
								public EquityInstrumentsJson EquityInstruments { get; set; }
								public long PreferenceShares { get; set; }
								public long GovtOrTrustSecurities { get; set; }
								public long DebenturesOrBonds { get; set; }
								public long MutualFunds { get; set; }
								public long Others { get; set; }
								public long TotShortTermInv { get; set; }
							}
							public ShortTermInvJson ShortTermInv { get; set; }
							public long TotInvestments { get; set; }
						}
						public InvestmentsJson Investments { get; set; }
						public class CurrAssetLoanAdvJson
						{
							public class CurrAssetJson
							{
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
									/// The property name, spelling included, is the JSON key, so
									/// renaming TotInventries would change the emitted key.
									/// </summary>
									public long TotInventries { get; set; }
								}
								public InventoriesJson Inventories { get; set; }
								public class SundryDebtorDtlsJson
								{
									/// <summary>
									/// The key is emitted exactly as spelled here. The same name is
									/// reused in SundryCreditorDtlsJson, where it produces an
									/// identical key inside a different object.
									/// </summary>
									public long OutstandindMorethanOneYr { get; set; }
									public long Others { get; set; }
									public long TotalSundryDebtors { get; set; }
								}
								public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
								public class CashOrBankBalJson
								{
									public long BankBal { get; set; }
									public long CashinHand { get; set; }
									public long Others { get; set; }
									public long TotCashOrBankBal { get; set; }
								}
								public CashOrBankBalJson CashOrBankBal { get; set; }
								public long OthCurrAsset { get; set; }
								public long TotCurrAsset { get; set; }
							}
							public CurrAssetJson CurrAsset { get; set; }
							public class LoanAdvJson
							{
								public long AdvRecoverable { get; set; }
								public long Deposits { get; set; }
								public long BalWithRevAuth { get; set; }
								public long TotLoanAdv { get; set; }
								/// <summary>
								/// This purpose-wise split is serialized as a child object of
								/// LoanAdv, next to TotLoanAdv. Nothing links the split's two
								/// amounts to that total.
								/// </summary>
								public class LoanAdvIncludedJson
								{
									public long PurposeOFBusOrProf { get; set; }
									public long NotForPurposeOFBusOrProf { get; set; }
								}
								public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
							}
							public LoanAdvJson LoanAdv { get; set; }
							public long TotCurrAssetLoanAdv { get; set; }
							/// <summary>
							/// This class is declared inside CurrAssetLoanAdvJson, and its instance
							/// is a property of that class. As a result, the liabilities and
							/// provisions object appears inside the CurrAssetLoanAdv JSON object,
							/// next to TotCurrAssetLoanAdv and NetCurrAsset.
							/// </summary>
							public class CurrLiabilitiesProvJson
							{
								public class CurrLiabilitiesJson
								{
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
									public long TotCurrLiabilities { get; set; }
								}
								public CurrLiabilitiesJson CurrLiabilities { get; set; }
								public class ProvisionsJson
								{
									public long ITProvision { get; set; }
									public long ELSuperAnnGratProvision { get; set; }
									public long OthProvision { get; set; }
									public long TotProvisions { get; set; }
								}
								public ProvisionsJson Provisions { get; set; }
								public long TotCurrLiabilitiesProvision { get; set; }
							}
							public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
							/// <summary>
							/// NetCurrAsset is assigned by the caller and is not derived here from
							/// the current-asset and liability totals.
							/// </summary>
							public long NetCurrAsset { get; set; }
						}
						public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
						public class MiscAdjustJson
						{
							public long MiscExpndr { get; set; }
							public long DefTaxAsset { get; set; }
							public long AccumultedLosses { get; set; }
							public long TotMiscAdjust { get; set; }
						}
						public MiscAdjustJson MiscAdjust { get; set; }
						public long TotFundApply { get; set; }
					}
				}

				/// <summary>
				/// OpeningInventory carries purchases, wages, direct expenses and factory overheads
				/// alongside the opening stock. All of those keys therefore sit inside the
				/// OpeningInventory JSON object, not directly under the manufacturing account.
				/// </summary>
				public class ManufacturingAccountJson
				{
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
					public OpeningInventoryJson OpeningInventory { get; set; }
					public class ClosingStockJson
					{
						public long ClsngStckRawMaterial { get; set; }
						public long ClsngStckWrkInPrgrs { get; set; }
						public long ClsngStckTotal { get; set; }
					}
					public ClosingStockJson ClosingStock { get; set; }
					/// <summary>
					/// CostOfGoodsPrdcd is a stored amount that is not computed from the opening
					/// and closing stock objects.
					/// </summary>
					public long CostOfGoodsPrdcd { get; set; }


				}

				public class TradingAccountJson
				{
					public long SaleOfGoods { get; set; }
					public long SaleOfServices { get; set; }
					public class OtherOperatingRevenueDtlsJson
					{
						public string OperatingRevenueName { get; set; }
						public long OperatingRevenueAmt { get; set; }
					}
					/// <summary>
					/// With NullValueHandling.Ignore, a null list drops the
					/// OtherOperatingRevenueDtls key from the output entirely, while an empty list
					/// is still written as []. For example, assigning new List of
					/// OtherOperatingRevenueDtlsJson with no items emits
					/// "OtherOperatingRevenueDtls": [].
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
					public long OperatingRevenueTotal { get; set; }
					public long SalesGrossReceiptsTotal { get; set; }
					public long GrossRcptFromProfession { get; set; }
					/// <summary>
					/// The ExciseCustomsVAT property built from this type shares its JSON key with
					/// the one inside DutyTaxPay. The two types differ, though, because the payable
					/// type adds customs, countervailing and special additional duty fields.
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
					public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
					public long TotRevenueFrmOperations { get; set; }
					public long ClsngStckOfFinishedStcks { get; set; }
					/// <summary>
					/// TardingAccTotCred is emitted under exactly this spelling, so renaming the
					/// property changes the JSON key.
					/// </summary>
					public long TardingAccTotCred { get; set; }
					public long OpngStckOfFinishedStcks { get; set; }
					public long Purchases { get; set; }
					public long DirectExpenses { get; set; }
					public long CarriageInward { get; set; }
					public long PowerAndFuel { get; set; }
					public class OtherDirectExpensesJson
					{
						public string NatureOfDirectExpense { get; set; }
						public long Amount { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
					public long DirectExpensesTotal { get; set; }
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
					/// <summary>
					/// This wrapper adds one level of nesting, so the payable duties serialize as
					/// DutyTaxPay.ExciseCustomsVAT rather than directly under the trading account.
					/// </summary>
					public class DutyTaxPayJson
					{
						public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
					}
					public DutyTaxPayJson DutyTaxPay { get; set; }
					public long GoodsCostPrdcdFrmMA { get; set; }
					public long GrossProfitFrmBusProf { get; set; }
					public long IntradayTradingTurnOver { get; set; }
					public long IntradayTradingIncome { get; set; }
					public long TurnoverFutureTrd { get; set; }
					public long IncomeFutureTrd { get; set; }

				}

				public partial class PARTA_PLJson
				{
					/// <summary>
					/// PARTA_PLJson is partial. This part holds the presumptive-income, no-books
					/// and non-resident amounts plus the debit side, and it refers to CreditsToPL
					/// by type.
					/// </summary>
					public long TotalNumOfMonths { get; set; }
					public long TotalPrsumptvIncUs44EGoods { get; set; }
					public long TotalPrsumptvIncGCUs44E { get; set; }
					public long SalRemrtnToPartnerFirm { get; set; }
					public long TotalPrsumptvIncUs44E { get; set; }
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
					/// NoBooksOfAccPL has no null-handling attribute, so when left unassigned it is
					/// written as JSON null under default settings, unlike the attributed lists
					/// below.
					/// </summary>
					public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
					public long TurnverFrmSpecActivity { get; set; }
					public long GrossProfit { get; set; }
					public long Expenditure { get; set; }
					public long NetIncomeFrmSpecActivity { get; set; }
					public class NonResidentPLDetailsJson
					{
						public string Section { get; set; }
						public long GrossReceipt { get; set; }
						public long NetProfit { get; set; }
					}
					/// <summary>
					/// Both the per-section list and the single NonResidentPL object carry
					/// NullValueHandling.Ignore. Either one is omitted from the output while null,
					/// independently of the other.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<NonResidentPLDetailsJson> NonResidentPLDetails { get; set; }

					public class NonResidentPLJson
					{
						public long GrossReceipt { get; set; }
						public long NetProfit { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NonResidentPLJson NonResidentPL { get; set; }
					/// <summary>
					/// Goods-carriage rows hold two string fields and whole-number capacity, period
					/// and income values. Only a null list of rows is dropped from the output. Null
					/// strings inside a row are still written as null.
					/// </summary>
					public class GoodsDtlsUs44AEJson
					{
						public string RegNumberGoodsCarriage { get; set; }
						public string OwnedLeasedHiredFlag { get; set; }
						public long TonnageCapacity { get; set; }
						public long HoldingPeriod { get; set; }
						public long PresumptiveIncome { get; set; }
					}
					public class NatOfBus44AEJson
					{
						public string NameOfBusiness { get; set; }
						public string CodeAE { get; set; }
						public string Description { get; set; }
						/// <summary>
						/// Newtonsoft.Json calls a public bool method named ShouldSerialize plus
						/// the property name before writing that property. A null or "" Description
						/// is therefore left out of the output, while " " (a single space) or
						/// "Retail" is written, because IsNullOrEmpty does not treat whitespace as
						/// empty.
						/// </summary>
						public bool ShouldSerializeDescription()
						{
							if (string.IsNullOrEmpty(Description)) return false;
							return true;
						}
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
					public class NatOfBus44ADAJSon
					{
						public string NameOfBusiness { get; set; }
						/// <summary>
						/// Unlike the 44AE and 44AD classes, this class also omits NameOfBusiness
						/// when it is null or empty. Only CodeADA is written in every case, as null
						/// if it was never set.
						/// </summary>
						public bool ShouldSerializeNameOfBusiness()
						{
							if (string.IsNullOrEmpty(NameOfBusiness)) return false;
							return true;
						}
						public string CodeADA { get; set; }
						public string Description { get; set; }
						public bool ShouldSerializeDescription()
						{
							if (string.IsNullOrEmpty(Description)) return false;
							return true;
						}
					}
					public class PersumptiveInc44ADAJson
					{
						public long GrsReceipt { get; set; }
						public long GrsTrnOverBank44ADA { get; set; }
						public long GrsTotalTrnOverInCash44ADA { get; set; }
						public long GrsTrnOverAnyOthMode44ADA { get; set; }
						public long TotPersumptiveInc44ADA { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
					/// <summary>
					/// PersumptiveInc44ADA has no Ignore attribute, so a null object here is
					/// written as JSON null, while the NatOfBus44ADA list beside it disappears when
					/// null.
					/// </summary>
					public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
					public class NatOfBus44ADJSon
					{
						public string NameOfBusiness { get; set; }
						public string CodeAD { get; set; }
						/// <summary>
						/// Description follows the same rule as in the 44AE class: it is dropped
						/// when null or empty. NameOfBusiness and CodeAD are always written.
						/// </summary>
						public string Description { get; set; }
						public bool ShouldSerializeDescription()
						{
							if (string.IsNullOrEmpty(Description)) return false;
							return true;
						}
					}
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
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
					/// <summary>
					/// As with the 44ADA pair, the NatOfBus44AD list is omitted when null, but a
					/// null PersumptiveInc44AD object is serialized as null.
					/// </summary>
					public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
					
					public partial class DebitsToPLJson
					{
						public partial class DebitPlAcntJson
						{
							public long Freight { get; set; }
							public long ConsumptionOfStores { get; set; }
							public long PowerFuel { get; set; }
							public long RentExpdr { get; set; }
							public long RepairsBldg { get; set; }
							public long RepairMach { get; set; }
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
							/// A null OtherExpensesDtls list is dropped from the JSON.
							/// OtherExpenses below it is a separate stored amount that is always
							/// written, defaulting to 0, and is not summed from the list.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

							public long OtherExpenses { get; set; }
						}
						public DebitPlAcntJson DebitPlAcnt { get; set; }
						/// <summary>
						/// Tax provisions, profit after tax and appropriations are all stored
						/// independently. For instance, ProfitAfterTax and AmtAvlAppr are not
						/// derived from the provisions or from BalBFPrevYr in this class.
						/// </summary>
						public class TaxProvApprJson
						{
							public long ProvForCurrTax { get; set; }
							public long ProvDefTax { get; set; }
							public long ProfitAfterTax { get; set; }
							public long BalBFPrevYr { get; set; }
							public long AmtAvlAppr { get; set; }
							/// <summary>
							/// Appropriations holds a single transfer amount, TrfToReserves, and is
							/// serialized as its own nested object under TaxProvAppr.
							/// </summary>
							public class AppropriationsJson
							{
								public long TrfToReserves { get; set; }
							}
							public AppropriationsJson Appropriations { get; set; }
							public long PartnerAccBalTrf { get; set; }
						}
						public TaxProvApprJson TaxProvAppr { get; set; }
					}
					/// <summary>
					/// CreditsToPL and DebitsToPL carry no null-handling attribute, so either one
					/// left unassigned is written as JSON null under default serializer settings.
					/// </summary>
					public CreditsToPLJson CreditsToPL { get; set; }
					public DebitsToPLJson DebitsToPL { get; set; }
				}
			}
		}
	}
}
