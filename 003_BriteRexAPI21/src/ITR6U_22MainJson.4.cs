/*
 * Plain property classes map the JSON of a tax return's balance sheet, manufacturing, trading and
 * profit-and-loss sections for Newtonsoft.Json. No member computes or checks anything: every total
 * is stored exactly as set, and the only logic is the ShouldSerialize methods that leave empty
 * strings out of the output. Nested classes with the same name, such as InvestmentsIAS,
 * TradeReceivablesIAS and LoansIAS, are distinct types, and a property's type resolves to the
 * closest enclosing declaration. With the default contract resolver, each JSON key is the exact C#
 * property name, so renaming a property renames its key.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
	public partial class ITR6U_22MainJson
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
									/// A null list is left out of the output because of
									/// NullValueHandling.Ignore, but an empty list is still written
									/// as []. Each element is one description/amount pair.
									/// </summary>
									[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
									public List<OtherInvestmentIAS> OtherInvestment
									{
										get;
										set;
									}
									/// <summary>
									/// Stored as given and never summed from OtherInvestment: with
									/// amounts 100 and 250 the matching value would be 350, yet 0
									/// is accepted just the same.
									/// </summary>
									public long OthersTotal
									{
										get;
										set;
									}
									/// <summary>
									/// Independent of OthersTotal and of the list; nothing here
									/// ties them together. A key missing from the input leaves 0,
									/// which looks the same as an explicit 0.
									/// </summary>
									public long TotalNonCurrentInvst
									{
										get;
										set;
									}

									/// <summary>
									/// OthersDesc has no ignore attribute, so a null description is
									/// written as null unless serializer settings say otherwise.
									/// </summary>
									public class OtherInvestmentIAS
									{
										public string OthersDesc
										{
											get;
											set;
										}
										public long OthersAmount
										{
											get;
											set;
										}
									}
								}
								/// <summary>
								/// Declared under the non-current FinancialAssetsIAS, so it is a
								/// different type from the current-assets TradeReceivablesIAS even
								/// though the members match. An instance of one cannot be assigned
								/// to a property of the other.
								/// </summary>
								public class TradeReceivablesIAS
								{
									public long SecuredConsGoods
									{
										get;
										set;
									}
									public long UnSecuredConsGoods
									{
										get;
										set;
									}
									public long Doubtful
									{
										get;
										set;
									}
									/// <summary>
									/// Not derived from the three amounts above; for 10, 20 and 5
									/// the sum would be 35, but whatever is set is written.
									/// </summary>
									public long TotalTradeReceivbls
									{
										get;
										set;
									}
								}

								/// <summary>
								/// This non-current LoansIAS has the same members as the
								/// current-assets LoansIAS, but it is a separate type, so changes
								/// to one are not reflected in the other.
								/// </summary>
								public class LoansIAS
								{
									public long SecurityDepsts
									{
										get;
										set;
									}
									public long LoansRltdParties
									{
										get;
										set;
									}
									/// <summary>
									/// Null is omitted on output; on input an absent key leaves the
									/// list null, so code reading it has to allow for null as well
									/// as for an empty list.
									/// </summary>
									[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
									public List<OtherLoansIAS> OtherLoans
									{
										get;
										set;
									}
									public long OthersTotal
									{
										get;
										set;
									}
									public long TotalLoans
									{
										get;
										set;
									}
									/// <summary>
									/// These three values are stored independently, and no relation
									/// to TotalLoans is enforced.
									/// </summary>
									public long LoansBPPurpose
									{
										get;
										set;
									}
									public long LoansNotBPPurpose
									{
										get;
										set;
									}
									public long LoansToShrHolders
									{
										get;
										set;
									}

									public class OtherLoansIAS
									{
										public string OthersDesc
										{
											get;
											set;
										}
										public long OthersAmount
										{
											get;
											set;
										}
									}
								}
								/// <summary>
								/// Only long properties appear here, and long values are never
								/// null, so every key is always written. 0 stands for both "given
								/// as zero" and "absent in the input".
								/// </summary>
								public class OtherFinacialAssetsIAS
								{
									public long BankDeposits
									{
										get;
										set;
									}
									public long OtherDeposits
									{
										get;
										set;
									}
									public long TotalOthFinancialAsst
									{
										get;
										set;
									}
									public long DefrdTaxAsst
									{
										get;
										set;
									}
								}
								/// <summary>
								/// TotalNonCurrAsst and OthersTotal are plain stored values; adding
								/// a description/amount entry to OtherNonCurrAsst does not change
								/// either one.
								/// </summary>
								public class OtherNonCurrentAssetsIAS
								{
									public long CapitalAdvanc
									{
										get;
										set;
									}
									public long AdvancOthCapital
									{
										get;
										set;
									}
									/// <summary>
									/// Null is skipped when writing, while an empty list is written
									/// as [].
									/// </summary>
									[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
									public List<OtherNonCurrAsstIAS> OtherNonCurrAsst
									{
										get;
										set;
									}
									public long OthersTotal
									{
										get;
										set;
									}
									public long TotalNonCurrAsst
									{
										get;
										set;
									}
									public long NonCurrAsstDueShrHldr
									{
										get;
										set;
									}

									public class OtherNonCurrAsstIAS
									{
										public string OthersDesc
										{
											get;
											set;
										}
										public long OthersAmount
										{
											get;
											set;
										}
									}
								}
							}
						}
					}
					/// <summary>
					/// Inventories and FinancialAssets resolve to the InventoriesIAS and
					/// FinancialAssetsIAS declared inside this class, not to the FinancialAssetsIAS
					/// nested under PropertyPlantEquipIAS.
					/// </summary>
					public class CurrentAssetsIAS
					{
						/// <summary>
						/// A null Inventories is omitted from the output. After reading JSON
						/// without this key it stays null, so any access to its members needs a
						/// null check.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public InventoriesIAS Inventories
						{
							get;
							set;
						}
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public FinancialAssetsIAS FinancialAssets
						{
							get;
							set;
						}

						/// <summary>
						/// All eight values are independent longs. TotalInventories is not
						/// computed: raw materials 100 and finished goods 50 would give 150 only if
						/// the caller sets it.
						/// </summary>
						public class InventoriesIAS
						{
							public long RawMaterials
							{
								get;
								set;
							}
							public long WorkInProgress
							{
								get;
								set;
							}
							public long FinishedGoods
							{
								get;
								set;
							}
							public long StockInTrade
							{
								get;
								set;
							}
							public long StoresSpares
							{
								get;
								set;
							}
							public long LooseTools
							{
								get;
								set;
							}
							public long Others
							{
								get;
								set;
							}
							public long TotalInventories
							{
								get;
								set;
							}
						}
						/// <summary>
						/// InvestmentsIAS, TradeReceivablesIAS, CashEquivalentsIAS, LoansIAS and
						/// OtherCurrentAssetsIAS inside this class shadow any outer types with the
						/// same names. The properties below therefore use these current-asset
						/// versions.
						/// </summary>
						public class FinancialAssetsIAS
						{
							/// <summary>
							/// Each object property with this attribute disappears from the output
							/// when null instead of being written as null.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public InvestmentsIAS Investments
							{
								get;
								set;
							}
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public TradeReceivablesIAS TradeReceivables
							{
								get;
								set;
							}
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public CashEquivalentsIAS CashEquivalents
							{
								get;
								set;
							}
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public LoansIAS Loans
							{
								get;
								set;
							}
							/// <summary>
							/// Here this is a single number, not an object with its own breakdown.
							/// </summary>
							public long OtherFinancialAsst
							{
								get;
								set;
							}
							/// <summary>
							/// Stored as given; it is not the sum of the nested objects' totals.
							/// </summary>
							public long TotalFinancialAsst
							{
								get;
								set;
							}
							public long CurrentTaxAsst
							{
								get;
								set;
							}
							/// <summary>
							/// The other-current-assets block is nested under FinancialAssets in
							/// the JSON, so its keys sit one level inside that object.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public OtherCurrentAssetsIAS OtherCurrentAssets
							{
								get;
								set;
							}

							/// <summary>
							/// In this current-assets version OtherInvestment is a single long,
							/// while the non-current InvestmentsIAS uses the same key for a list of
							/// objects. The same key therefore carries a different JSON shape
							/// depending on where it appears.
							/// </summary>
							public class InvestmentsIAS
							{
								public long ListedEquities
								{
									get;
									set;
								}
								public long UnListedEquities
								{
									get;
									set;
								}
								/// <summary>
								/// Total and TotalCurrentInvst are separate stored values; neither
								/// is derived from the other or from the listed investments.
								/// </summary>
								public long Total
								{
									get;
									set;
								}
								public long InvstPrfShares
								{
									get;
									set;
								}
								public long InvstGovtTrust
								{
									get;
									set;
								}
								public long InvstInDebenture
								{
									get;
									set;
								}
								public long InvstInMutualFunds
								{
									get;
									set;
								}
								public long InvstInPartnershpFirm
								{
									get;
									set;
								}
								public long OtherInvestment
								{
									get;
									set;
								}
								public long TotalCurrentInvst
								{
									get;
									set;
								}
							}
							/// <summary>
							/// This copy belongs to the current FinancialAssetsIAS and is the type
							/// of its TradeReceivables property.
							/// </summary>
							public class TradeReceivablesIAS
							{
								public long SecuredConsGoods
								{
									get;
									set;
								}
								public long UnSecuredConsGoods
								{
									get;
									set;
								}
								public long Doubtful
								{
									get;
									set;
								}
								public long TotalTradeReceivbls
								{
									get;
									set;
								}
							}
							/// <summary>
							/// BalancesWithBanks, ChequeDraftsInHand and CashOnHand are always
							/// written. OtherCashDtls is written only when not null.
							/// </summary>
							public class CashEquivalentsIAS
							{
								public long BalancesWithBanks
								{
									get;
									set;
								}
								public long ChequeDraftsInHand
								{
									get;
									set;
								}
								public long CashOnHand
								{
									get;
									set;
								}
								/// <summary>
								/// Each entry is a description and an amount. OthersTotal below is
								/// not updated when entries are added.
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OtherCashDtlsIAS> OtherCashDtls
								{
									get;
									set;
								}
								public long OthersTotal
								{
									get;
									set;
								}
								public long TotalCashEquivalents
								{
									get;
									set;
								}
								/// <summary>
								/// Sits after the total but is a separate figure; nothing here adds
								/// it to or removes it from TotalCashEquivalents.
								/// </summary>
								public long BankBalanceOther
								{
									get;
									set;
								}
								/// <summary>
								/// OthersDesc is written as null when unset, because only the
								/// parent list has the ignore attribute.
								/// </summary>
								public class OtherCashDtlsIAS
								{
									public string OthersDesc
									{
										get;
										set;
									}
									public long OthersAmount
									{
										get;
										set;
									}
								}
							}
							/// <summary>
							/// This current-assets LoansIAS is the type of the Loans property
							/// above, not the non-current class with the same name.
							/// </summary>
							public class LoansIAS
							{
								public long SecurityDepsts
								{
									get;
									set;
								}
								public long LoansRltdParties
								{
									get;
									set;
								}
								/// <summary>
								/// Null list left out; an empty list still appears as [].
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OtherLoansIAS> OtherLoans
								{
									get;
									set;
								}
								public long OthersTotal
								{
									get;
									set;
								}
								public long TotalLoans
								{
									get;
									set;
								}
								public long LoansBPPurpose
								{
									get;
									set;
								}
								public long LoansNotBPPurpose
								{
									get;
									set;
								}
								public long LoansToShrHolders
								{
									get;
									set;
								}

								public class OtherLoansIAS
								{
									public string OthersDesc
									{
										get;
										set;
									}
									public long OthersAmount
									{
										get;
										set;
									}
								}
							}
							/// <summary>
							/// TotalCurrAsst is placed in this nested class, not on
							/// CurrentAssetsIAS, so in the JSON it appears inside
							/// OtherCurrentAssets.
							/// </summary>
							public class OtherCurrentAssetsIAS
							{
								public long AdvancOthCapital
								{
									get;
									set;
								}
								/// <summary>
								/// Entries pair a description with an amount; neither OthersTotal
								/// nor TotalOthCurrentAsst follows from them automatically.
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OthersCurrentAsstsIAS> OthersCurrentAssts
								{
									get;
									set;
								}
								public long OthersTotal
								{
									get;
									set;
								}
								public long TotalOthCurrentAsst
								{
									get;
									set;
								}
								public long TotalCurrAsst
								{
									get;
									set;
								}

								/// <summary>
								/// OthersDesc carries no attribute, so null is written as null.
								/// </summary>
								public class OthersCurrentAsstsIAS
								{
									public string OthersDesc
									{
										get;
										set;
									}
									public long OthersAmount
									{
										get;
										set;
									}
								}
							}
						}
					}
				}
			}
			/// <summary>
			/// OpeningInventory and ClosingStock have no ignore attribute, so with default settings
			/// a null value is written as JSON null rather than left out.
			/// </summary>
			public class ManufacturingAccountJSon
			{
				public OpeningInventoryJSon OpeningInventory
				{
					get;
					set;
				}
				public ClosingStockJSon ClosingStock
				{
					get;
					set;
				}
				/// <summary>
				/// Stored as given; it is not computed from the opening inventory and closing stock
				/// objects.
				/// </summary>
				public long CostOfGoodsPrdcd
				{
					get;
					set;
				}
			}
			/// <summary>
			/// Holds more than stock figures: it also carries purchases, wages, expenses and
			/// overheads. OpngInvntryTotal, TotalFactoryOverheads and TotalDebtsManfctrngAcc are
			/// plain setters.
			/// </summary>
			public class OpeningInventoryJSon
			{
				public long OpngStckRawMat
				{
					get;
					set;
				}
				public long OpngStckWrkinPrgrs
				{
					get;
					set;
				}
				/// <summary>
				/// With raw materials 40 and work in progress 60 the sum would be 100, but the code
				/// stores whatever is set, including 0.
				/// </summary>
				public long OpngInvntryTotal
				{
					get;
					set;
				}
				public long Purchases
				{
					get;
					set;
				}
				public long DirectWages
				{
					get;
					set;
				}
				public long DirectExpenses
				{
					get;
					set;
				}
				public long CarriageInward
				{
					get;
					set;
				}
				public long PowerAndFuel
				{
					get;
					set;
				}
				public long OthDirectExpenses
				{
					get;
					set;
				}
				public long IndirectWages
				{
					get;
					set;
				}
				public long FactoryRentAndRates
				{
					get;
					set;
				}
				public long FactoryInsurance
				{
					get;
					set;
				}
				public long FactoryFuelAndPower
				{
					get;
					set;
				}
				public long FactoryGeneralExpenses
				{
					get;
					set;
				}
				public long DeprctnOfFactoryMachinery
				{
					get;
					set;
				}
				/// <summary>
				/// Not derived from the factory lines above it.
				/// </summary>
				public long TotalFactoryOverheads
				{
					get;
					set;
				}
				public long TotalDebtsManfctrngAcc
				{
					get;
					set;
				}
			}
			/// <summary>
			/// ClsngStckTotal is independent of the two closing amounts; a missing key reads as 0.
			/// </summary>
			public class ClosingStockJSon
			{
				public long ClsngStckRawMaterial
				{
					get;
					set;
				}
				public long ClsngStckWrkInPrgrs
				{
					get;
					set;
				}
				public long ClsngStckTotal
				{
					get;
					set;
				}
			}
			/// <summary>
			/// A flat mix of revenue and cost figures with a few nested objects and lists. Every
			/// long is always written and every total is a stored value.
			/// </summary>
			public class TradingAccountJSon
			{
				public long SaleOfGoods
				{
					get;
					set;
				}
				public long SaleOfServices
				{
					get;
					set;
				}
				/// <summary>
				/// Each element names an operating revenue and gives its amount; null is omitted
				/// and an empty list is written as [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls
				{
					get;
					set;
				}
				public long OperatingRevenueTotal
				{
					get;
					set;
				}
				public long SalesGrossReceiptsTotal
				{
					get;
					set;
				}
				public long GrossRcptFromProfession
				{
					get;
					set;
				}
				/// <summary>
				/// Its type is ExciseCustomsVATJson, while DutyTaxPay.ExciseCustomsVAT below uses
				/// ExciseCustomsVATWithCustomJson. The two keys share a name but are typed
				/// separately.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ExciseCustomsVATJson ExciseCustomsVAT
				{
					get;
					set;
				}
				public long TotRevenueFrmOperations
				{
					get;
					set;
				}
				public long ClsngStckOfFinishedStcks
				{
					get;
					set;
				}
				/// <summary>
				/// The JSON key is this exact spelling, so changing the property name changes the
				/// key.
				/// </summary>
				public long TardingAccTotCred
				{
					get;
					set;
				}
				public long OpngStckOfFinishedStcks
				{
					get;
					set;
				}
				public long Purchases
				{
					get;
					set;
				}
				public long DirectExpenses
				{
					get;
					set;
				}
				public long CarriageInward
				{
					get;
					set;
				}
				public long PowerAndFuel
				{
					get;
					set;
				}
				public long TotOthDirectExpenses
				{
					get;
					set;
				}
				/// <summary>
				/// Null list skipped on output. TotOthDirectExpenses above is not recomputed from
				/// these entries.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherDirectExpensesJson> OtherDirectExpenses
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DutyTaxPayJSon DutyTaxPay
				{
					get;
					set;
				}
				/// <summary>
				/// Stored separately from ManufacturingAccountJSon.CostOfGoodsPrdcd; no code here
				/// copies one into the other.
				/// </summary>
				public long GoodsCostPrdcdFrmMA
				{
					get;
					set;
				}
				/// <summary>
				/// Stored as given, not calculated from the revenue and cost fields.
				/// </summary>
				public long GrossProfitFrmBusProf
				{
					get;
					set;
				}
				public long IntradayTradingTurnOver
				{
					get;
					set;
				}
				public long IntradayTradingIncome
				{
					get;
					set;
				}
				/// <summary>
				/// Name and amount of one other operating revenue; a null name is written as null.
				/// </summary>
				public class OtherOperatingRevenueDtlsJson
				{
					public string OperatingRevenueName
					{
						get;
						set;
					}
					public long OperatingRevenueAmt
					{
						get;
						set;
					}
				}
				/// <summary>
				/// Describes one direct expense; Amount is always written, even when 0.
				/// </summary>
				public class OtherDirectExpensesJson
				{
					public string NatureOfDirectExpense
					{
						get;
						set;
					}
					public long Amount
					{
						get;
						set;
					}
				}

				/// <summary>
				/// Wrapper whose only member is omitted when null, so a DutyTaxPayJSon with nothing
				/// set serializes as {}.
				/// </summary>
				public class DutyTaxPayJSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ExciseCustomsVATWithCustomJson ExciseCustomsVAT
					{
						get;
						set;
					}
				}
			}
			/// <summary>
			/// Credits, debits, two lists, a set of longs and a no-books section. The lists and the
			/// credit/debit objects are left out when null, but NoBooksOfAccPL is not.
			/// </summary>
			public class PARTA_PLJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CreditsToPLJSon CreditsToPL
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DebitsToPLJSon DebitsToPL
				{
					get;
					set;
				}
				/// <summary>
				/// Null list omitted on output; each element holds three strings that are written
				/// even when null.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<NatOfBus44AEJson> NatOfBus44AE
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE
				{
					get;
					set;
				}
				/// <summary>
				/// TotalNumOfMonths and the two presumptive-income totals are stored values; they
				/// are not summed from GoodsDtlsUs44AE.
				/// </summary>
				public long TotalNumOfMonths
				{
					get;
					set;
				}
				public long TotalPrsumptvIncUs44EGoods
				{
					get;
					set;
				}
				public long TotalPrsumptvIncUs44E
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails
				{
					get;
					set;
				}
				/// <summary>
				/// No ignore attribute, so a null value is written as JSON null under default
				/// settings.
				/// </summary>
				public NoBooksOfAccPLJson NoBooksOfAccPL
				{
					get;
					set;
				}

				public class NatOfBus44AEJson
				{
					public string NameOfBusiness
					{
						get;
						set;
					}
					public string CodeAE
					{
						get;
						set;
					}
					public string Description
					{
						get;
						set;
					}
				}
				/// <summary>
				/// The two strings are written even when null; the three longs are always present.
				/// </summary>
				public class GoodsDtlsUs44AEJson
				{
					public string RegNumberGoodsCarriage
					{
						get;
						set;
					}
					public string OwnedLeasedHiredFlag
					{
						get;
						set;
					}
					public long TonnageCapacity
					{
						get;
						set;
					}
					public long HoldingPeriod
					{
						get;
						set;
					}
					public long PresumptiveIncome
					{
						get;
						set;
					}
				}
				/// <summary>
				/// Each element pairs a section string with its gross receipt and net profit.
				/// NoBooksOfAccPL is not totalled from these.
				/// </summary>
				public class NoBooksOfAccPLDetailsJson
				{
					public string Section
					{
						get;
						set;
					}
					public long GrossReceipt
					{
						get;
						set;
					}
					public long NetProfit
					{
						get;
						set;
					}
				}
				public class NoBooksOfAccPLJson
				{
					public long GrossReceipt
					{
						get;
						set;
					}
					public long NetProfit
					{
						get;
						set;
					}
				}
			}
			/// <summary>
			/// TotCreditsToPL is stored as set and not derived from GrossProfitTrnsfFrmTrdAcc or
			/// OthIncome.
			/// </summary>
			public class CreditsToPLJSon
			{
				public long GrossProfitTrnsfFrmTrdAcc
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthIncomeJSon OthIncome
				{
					get;
					set;
				}
				public long TotCreditsToPL
				{
					get;
					set;
				}
			}
			/// <summary>
			/// Every long is always written. TotOthIncome is a plain value, so it stays as set
			/// after any other field or OtherIncDtls changes.
			/// </summary>
			public class OthIncomeJSon
			{
				public long RentInc
				{
					get;
					set;
				}
				public long Comissions
				{
					get;
					set;
				}
				public long Dividends
				{
					get;
					set;
				}
				public long InterestInc
				{
					get;
					set;
				}
				public long ProfitOnSaleFixedAsset
				{
					get;
					set;
				}
				public long ProfitOnInvChrSTT
				{
					get;
					set;
				}
				public long ProfitOnOthInv
				{
					get;
					set;
				}
				public long ProfitOnCurrFluct
				{
					get;
					set;
				}
				public long ProfitOnCnvInvntryToCapAsst
				{
					get;
					set;
				}
				public long ProfitOnAgriIncome
				{
					get;
					set;
				}
				/// <summary>
				/// Null list omitted; entries name an income and its amount, and MiscOthIncome is
				/// not updated from them.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherIncDtlsJson> OtherIncDtls
				{
					get;
					set;
				}
				public long MiscOthIncome
				{
					get;
					set;
				}
				public long TotOthIncome
				{
					get;
					set;
				}
				/// <summary>
				/// A null NatureOfIncome is serialized as null.
				/// </summary>
				public class OtherIncDtlsJson
				{
					public string NatureOfIncome
					{
						get;
						set;
					}
					public long Amount
					{
						get;
						set;
					}
				}
			}
			/// <summary>
			/// Both members are left out when null, so an instance with neither set serializes as
			/// {}.
			/// </summary>
			public class DebitsToPLJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DebitPlAcntJSon DebitPlAcnt
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TaxProvApprJSon TaxProvAppr
				{
					get;
					set;
				}
			}
			public partial class DebitPlAcntJSon
			{
				/// <summary>
				/// In DebitPlAcntJSon each long is always written and reads as 0 when its key is
				/// missing. Each object or list member carries the ignore attribute and is left out
				/// when null.
				/// </summary>
				public long Freight
				{
					get;
					set;
				}
				public long ConsumptionOfStores
				{
					get;
					set;
				}
				public long PowerFuel
				{
					get;
					set;
				}
				public long RentExpdr
				{
					get;
					set;
				}
				public long RepairsBldg
				{
					get;
					set;
				}
				public long RepairMach
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public EmployeeCompJSon EmployeeComp
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public InsurancesJSon Insurances
				{
					get;
					set;
				}
				public long StaffWelfareExp
				{
					get;
					set;
				}
				public long Entertainment
				{
					get;
					set;
				}
				public long Hospitality
				{
					get;
					set;
				}
				public long Conference
				{
					get;
					set;
				}
				public long SalePromoExp
				{
					get;
					set;
				}
				public long Advertisement
				{
					get;
					set;
				}
				/// <summary>
				/// The type name ends in "JSo"; it is used as it stands here.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CommissionExpdrDtlsJSo CommissionExpdrDtls
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public RoyalityDtlsJSon RoyalityDtls
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ProfessionalConstDtlsJSon ProfessionalConstDtls
				{
					get;
					set;
				}
				public long HotelBoardLodge
				{
					get;
					set;
				}
				public long TravelExp
				{
					get;
					set;
				}
				public long ForeignTravelExp
				{
					get;
					set;
				}
				public long ConveyanceExp
				{
					get;
					set;
				}
				public long TelephoneExp
				{
					get;
					set;
				}
				public long GuestHouseExp
				{
					get;
					set;
				}
				public long ClubExp
				{
					get;
					set;
				}
				public long FestivalCelebExp
				{
					get;
					set;
				}
				public long Scholarship
				{
					get;
					set;
				}
				public long Gift
				{
					get;
					set;
				}
				public long Donation
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public RatesTaxesPaysJSon RatesTaxesPays
				{
					get;
					set;
				}
				public long AuditFee
				{
					get;
					set;
				}
				/// <summary>
				/// Entries give an expense nature and amount. OtherExpenses below is a separate
				/// stored value, not the list's sum.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherExpensesDtlsJson> OtherExpensesDtls
				{
					get;
					set;
				}
				public long OtherExpenses
				{
					get;
					set;
				}
				/// <summary>
				/// Null is omitted; after reading JSON without this key the property stays null.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public BadDebtDtlsJSon BadDebtDtls
				{
					get;
					set;
				}
				public long ProvForBadDoubtDebt
				{
					get;
					set;
				}
				public long OthProvisionsExpdr
				{
					get;
					set;
				}
				/// <summary>
				/// PBIDTA and PBT below are stored as set, not worked out from the expense fields.
				/// </summary>
				public long PBIDTA
				{
					get;
					set;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public InterestExpdrtDtlsJSon InterestExpdrtDtls
				{
					get;
					set;
				}
				public long DepreciationAmort
				{
					get;
					set;
				}
				public long PBT
				{
					get;
					set;
				}

				/// <summary>
				/// ExpenseNature is written as null when unset.
				/// </summary>
				public class OtherExpensesDtlsJson
				{
					public string ExpenseNature
					{
						get;
						set;
					}
					public long Amount
					{
						get;
						set;
					}
				}
				public partial class BadDebtDtlsJSon
				{
					/// <summary>
					/// Both lists in this class are omitted when null. Each paired total, such as
					/// BadDebtAmtDtlsTotal, is a plain long that does not follow the list.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<BadDebtAmtDtlsJson> BadDebtAmtDtls
					{
						get;
						set;
					}
					public long BadDebtAmtDtlsTotal
					{
						get;
						set;
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl
					{
						get;
						set;
					}
					public long OthersPANNotAvlblDtlTotal
					{
						get;
						set;
					}
					/// <summary>
					/// OthersAmtLt1Lakh and BadDebt are independent stored values; nothing here
					/// adds the totals into BadDebt.
					/// </summary>
					public long OthersAmtLt1Lakh
					{
						get;
						set;
					}
					public long BadDebt
					{
						get;
						set;
					}

					/// <summary>
					/// PAN is always written, even when null. Aadhaar appears only when
					/// ShouldSerializeAadhaar returns true.
					/// </summary>
					public class BadDebtAmtDtlsJson
					{
						public string PAN
						{
							get;
							set;
						}
						public string Aadhaar
						{
							get;
							set;
						}
						/// <summary>
						/// Newtonsoft.Json finds this by its name, "ShouldSerialize" plus the
						/// property name, and skips Aadhaar when it returns false. Null or ""
						/// leaves the key out, and any other value writes it. Renaming Aadhaar
						/// without renaming this method makes the key always written.
						/// Deserialization does not consult it.
						/// </summary>
						public bool ShouldSerializeAadhaar()
						{
							if (string.IsNullOrEmpty(Aadhaar))
							{
								return false;
							}
							else
							{
								return true;
							}
						}
						public long Amount
						{
							get;
							set;
						}
					}
					public partial class OthersPANNotAvlblDtlJson
					{
						/// <summary>
						/// Name, FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode
						/// have no ShouldSerialize method, so they are written even when null. The
						/// three optional address lines below are omitted when null or empty.
						/// </summary>
						public string Name
						{
							get;
							set;
						}
						public string FlatDoorBlockNumber
						{
							get;
							set;
						}
						public string PremisesBuildingName
						{
							get;
							set;
						}
						/// <summary>
						/// Same naming rule as the Aadhaar method: PremisesBuildingName is written
						/// only when it is neither null nor "".
						/// </summary>
						public bool ShouldSerializePremisesBuildingName()
						{
							if (string.IsNullOrEmpty(PremisesBuildingName))
							{
								return false;
							}
							else
							{
								return true;
							}
						}
						public string RoadStreetPostOffice
						{
							get;
							set;
						}
						/// <summary>
						/// Drops RoadStreetPostOffice from the output when it is null or empty; the
						/// method name must match the property name to take effect.
						/// </summary>
						public bool ShouldSerializeRoadStreetPostOffice()
						{
							if (string.IsNullOrEmpty(RoadStreetPostOffice))
							{
								return false;
							}
							else
							{
								return true;
							}
						}
						public string AreaLocality
						{
							get;
							set;
						}
						/// <summary>
						/// AreaLocality is written only when it has at least one character.
						/// </summary>
						public bool ShouldSerializeAreaLocality()
						{
							if (string.IsNullOrEmpty(AreaLocality))
							{
								return false;
							}
							else
							{
								return true;
							}
						}
						/// <summary>
						/// No matching ShouldSerialize method, so an unset value appears as null in
						/// the output.
						/// </summary>
						public string TownCityDistrict
						{
							get;
							set;
						}
						public string StateCode
						{
							get;
							set;
						}
						public string CountryCode
						{
							get;
							set;
						}
					}
				}
			}
		}
	}
}
