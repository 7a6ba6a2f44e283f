/*
 * Holds balance-sheet figures in nested classes that Newtonsoft.Json writes to and reads from
 * JSON, with amounts as long and each subsection as a property typed by the next class down. No
 * type here has any logic. Every total, such as TotNonCurrInvstmnts or TotalAssets, is a plain
 * property that the code building the object must set, and nothing checks it against its parts.
 * Reference-typed sections marked NullValueHandling.Ignore are left out of the output when null.
 * Unmarked ones are written as null, and long amounts are written even at 0, under default
 * settings. No PropertyName is set, so each JSON key is the C# property name exactly as spelled.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Web;
using System.Data.SqlClient;
using System.Net.Http;
using System.Net.Http.Headers;
using Microsoft.Win32;

namespace BriteRex.API21
{
    #region ITR6_23Main

    public partial class ITR6_23MainJson
    {
		#region ITR6Head_ITR_14F1ITRJSON
		public partial class ITRJSon
        {
			#region NonCurrInvstmntsJSon
			public partial class NonCurrInvstmntsJSon
			{
				/// <summary>
				/// Amounts are long, so they hold whole units only. A key missing from incoming
				/// JSON leaves its property at 0 after deserialization.
				/// </summary>
				public long MutualFunds { get; set; }
				public long InvstmntInPrtnrShipFirm { get; set; }
				public long OtherInvstmnts { get; set; }
				/// <summary>
				/// Stored, not derived: with MutualFunds 500 and OtherInvstmnts 200 this still
				/// reads 0 until a caller assigns 700.
				/// </summary>
				public long TotNonCurrInvstmnts { get; set; }
			}
			#endregion

			#region EquityInstrumentsJSon
			/// <summary>
			/// Same three members as Equityinstruments1JSon below, but a separate type, so a value
			/// of one cannot be assigned to a property typed as the other.
			/// </summary>
			public class EquityInstrumentsJSon
			{
				public long ListedEquities { get; set; }
				public long UnListedEquities { get; set; }
				/// <summary>
				/// Total is not kept equal to ListedEquities plus UnListedEquities; 40 and 60
				/// serialize beside whatever Total holds.
				/// </summary>
				public long Total { get; set; }
			}
			#endregion

			#region LongTrmLoanAdvJSon
			/// <summary>
			/// The five amounts are always present numbers, and only the LTLoanAdvDtls breakdown is
			/// optional.
			/// </summary>
			public class LongTrmLoanAdvJSon
			{
				public long CapitalAdv { get; set; }
				public long SecurityDeposits { get; set; }
				public long LoanAdvRelatedParties { get; set; }
				 public long OthLoanAdv { get; set; }
				public long TotLTLoanAdv { get; set; }
				/// <summary>
				/// A null breakdown drops the LTLoanAdvDtls key from the output rather than writing
				/// null; on reading, a JSON null leaves the property unset.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
			}
			#endregion
			
			#region LTLoanAdvDtlsJSon
			/// <summary>
			/// Same shape as STLoanAdvDtlsJSon: this one is reached through LongTrmLoanAdvJSon, the
			/// other through TotShortTermLoanAdvJSon.
			/// </summary>
			public class LTLoanAdvDtlsJSon
			{
				 public long BusOrProf { get; set; }
				 public long NotForBusOrProf { get; set; }
				 /// <summary>
				 /// Serialized under the key ShareHolderUs2_22 as written, so renaming the property
				 /// changes the JSON a reader sees.
				 /// </summary>
				 public long ShareHolderUs2_22 { get; set; }
			}
			#endregion
			
			#region OthNonCurrAssetsJSon
			public class OthNonCurrAssetsJSon
			{
				/// <summary>
				/// Optional breakdown: omitted when null, while Others, Total and
				/// NonCurrAssetUs2_22 below are written as numbers.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
				public long Others { get; set; }
				public long Total { get; set; }
				/// <summary>
				/// A separate figure beside Total; the class does not add it into Total or subtract
				/// it out.
				/// </summary>
				public long NonCurrAssetUs2_22 { get; set; }
			}
			#endregion

			#region LTTradeReceivablesJSon
			public class LTTradeReceivablesJSon
			{
				public long Secured { get; set; }
				public long Unsecured { get; set; }
				public long Doubtful { get; set; }
				/// <summary>
				/// This total sits inside the receivables object emitted under LTTradeReceivables,
				/// apart from the parent's Total.
				/// </summary>
				public long TotOthNonCurrAssets { get; set; }
			}
			#endregion

			#region CurrentAssetsJSon
			public class CurrentAssetsJSon
			{
				/// <summary>
				/// Each of the five sections here carries the Ignore attribute, so a current-assets
				/// object with only OtherCurrAssets set writes just the two long keys.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CurrInvstmntsJSon CurrInvstmnts { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public InventoriesJSon Inventories { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TradeReceivablesJSon TradeReceivables { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CashNCashEquivalentsJSon CashNCashEquivalents { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TotShortTermLoanAdvJSon TotShortTermLoanAdv { get; set; }
				public long OtherCurrAssets { get; set; }
				/// <summary>
				/// Not summed from the sections above; the caller supplies it.
				/// </summary>
				public long TotCurrAssets { get; set; }
			}
			#endregion

			#region CurrInvstmntsJSon
			public class CurrInvstmntsJSon
			{
				/// <summary>
				/// Typed Equityinstruments1JSon, not EquityInstrumentsJSon, though both carry the
				/// same keys.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Equityinstruments1JSon EquityInstruments { get; set; }
				public long PreferenceShares { get; set; }
				public long GovtOrTrustSecurities { get; set; }
				public long DebenturesOrBonds { get; set; }
				public long MutualFunds { get; set; }
				public long InvstmntInPrtnrShipFirm { get; set; }
				public long OtherInvstmnts { get; set; }
				/// <summary>
				/// Not computed from the seven figures and nested total before it.
				/// </summary>
				public long TotCurrInvstmnts { get; set; }
			}
			#endregion

			#region Equityinstruments1JSon
			public class Equityinstruments1JSon
			{
				public long ListedEquities { get; set; }
				public long UnListedEquities { get; set; }
				public long Total { get; set; }
			}
			#endregion

			#region InventoriesJSon
			public class InventoriesJSon
			{
				 /// <summary>
				 /// The breakdown amounts and TotInventries are independent fields; the key
				 /// TotInventries follows the property's spelling.
				 /// </summary>
				 public long RawMatl { get; set; }
				 public long WorkInProgress { get; set; }
				 public long FinOrTradGood { get; set; }
				 public long StkInTrade { get; set; }
				 public long StoresConsumables { get; set; }
				 public long LooseTools { get; set; }
				 public long Others { get; set; }
				 public long TotInventries { get; set; }
			}
			#endregion

			#region TradeReceivablesJSon
			public class TradeReceivablesJSon
			{
				/// <summary>
				/// OSMoreThanSixMonths and Others are stored apart from TotalTradeReceivables, with
				/// no sum enforced.
				/// </summary>
				public long OSMoreThanSixMonths { get; set; }
				public long Others { get; set; }
				public long TotalTradeReceivables { get; set; }
			}
			#endregion

			#region CashNCashEquivalentsJSon
			public class CashNCashEquivalentsJSon
			{
				public long BalWithBanks { get; set; }
				public long ChequesDrafts { get; set; }
				public long CashInHand { get; set; }
				public long Others { get; set; }
				/// <summary>
				/// With BalWithBanks 300 and CashInHand 20 this stays 0 unless set to 320 by the
				/// caller.
				/// </summary>
				public long TotCashNCashEquivalents { get; set; }
			}
			#endregion

			#region TotShortTermLoanAdvJSon
			public class TotShortTermLoanAdvJSon
			{
				public long LoanAdv { get; set; }
				public long Others { get; set; }
				/// <summary>
				/// TotShrtTermLoans is written as given, independent of LoanAdv and Others.
				/// </summary>
				public long TotShrtTermLoans { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }
			}
			#endregion

			#region STLoanAdvDtlsJSon
			/// <summary>
			/// Short-term breakdown under TotShortTermLoanAdvJSon, with the same three keys as the
			/// long-term one.
			/// </summary>
			public class STLoanAdvDtlsJSon
			{
				 public long BusOrProf { get; set; }
				 public long NotForBusOrProf { get; set; }
				 public long ShareHolderUs2_22 { get; set; }
			}
			#endregion
			
			#region PARTA_BSIndASJSon
			public partial class PARTA_BSIndASJSon
			{
				#region EquityAndLiablitiesIAS
				/// <summary>
				/// Equity side of the Ind AS sheet. Its Equity and Liabilities properties below
				/// carry no Ignore attribute, so unset sections appear as null.
				/// </summary>
				public class EquityAndLiablitiesIAS 
				{
					#region EquityIAS
					public class EquityIAS 
					{
						#region EquityShareCapitalIAS
						public class EquityShareCapitalIAS 
						{
							 public long Authorised { get; set; }
							 public long IssuedSubsPaidUp { get; set; }
							 public long SubscribedNotFullyPaid { get; set; }
							 /// <summary>
							 /// TotShareCapital is a stored value, not derived from the amounts
							 /// above it.
							 /// </summary>
							 public long TotShareCapital { get; set; }
						}
						#endregion

						#region OtherEquityReservIAS
						public class OtherEquityReservIAS 
						{
							 public long CapRedempResr { get; set; }
							 public long DebunRedResr { get; set; }
							 public long ShareOptOSAmount { get; set; }
							/// <summary>
							/// A null list is omitted, but an empty list still serializes as [],
							/// since Ignore skips only nulls.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
							 /// <summary>
							 /// Kept apart from the list: entries of 100 and 250 with OthersTotal 0
							 /// serialize exactly so, so the caller keeps the two in step.
							 /// </summary>
							 public long OthersTotal { get; set; }
							 public long TotalOtherResrv { get; set; }
							 public long RetainedEarngs { get; set; }
							 public long TotResrNRetEar { get; set; }
							 /// <summary>
							 /// TotalEquity is held inside the reserves object, not beside
							 /// EquityShareCapital, so readers find it under OtherEquityReserv.
							 /// </summary>
							 public long TotalEquity { get; set; }
							#region OtherResrvDtlsJson
							public class OtherResrvDtlsJson 
							{
								 /// <summary>
								 /// No Ignore attribute, so a null description is written as JSON
								 /// null under default settings.
								 /// </summary>
								 public string OthersDesc { get; set; }
								 public long OthersAmount { get; set; }
							} 
							#endregion
						}
						#endregion
						/// <summary>
						/// Both equity sections have no attribute, so an unset one produces
						/// "EquityShareCapital": null rather than a missing key.
						/// </summary>
						public EquityShareCapitalIAS EquityShareCapital { get; set; }
						public OtherEquityReservIAS OtherEquityReserv { get; set; }
					}
					#endregion

					#region LiabilitiesIAS
					public class LiabilitiesIAS
					{
						#region NonCurrLiabilitiesIAS
						public class NonCurrLiabilitiesIAS
						{
							#region ProvisionsIAS
							public class ProvisionsIAS
							{
								 /// <summary>
								 /// Keys here are ProvEmpBenefits and TotalProvisions; the
								 /// current-liabilities counterpart uses different spellings, so
								 /// the two cannot share mapping code by name.
								 /// </summary>
								 public long ProvEmpBenefits { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OthersProvisionsJson> OthersProvisions { get; set; }
								 public long OthersTotal { get; set; }
								 public long TotalProvisions { get; set; }
								#region OthersProvisionsJson
								public class OthersProvisionsJson 
								{
									 public string OthersDesc { get; set; }
									 public long OthersAmount { get; set; }
								} 
								#endregion
							}
							#endregion

							#region FinancialLiabilitiesIAS
							public class FinancialLiabilitiesIAS
							{
								#region BondsDebenturesIAS
								/// <summary>
								/// Foreign-currency and rupee bonds sit beside Total, which is not
								/// their computed sum.
								/// </summary>
								public class BondsDebenturesIAS
								{
									 public long ForeignCurrency { get; set; }
									 public long Rupee { get; set; }
									 public long Total { get; set; }
								}
								#endregion

								#region TermLoansIAS
								public class TermLoansIAS
								{
									 /// <summary>
									 /// ForeignCurrency sits directly on the term-loans object,
									 /// while rupee loans are split into their own nested object.
									 /// </summary>
									 public long ForeignCurrency { get; set; }
									#region RupeeLoansIAS
									public class RupeeLoansIAS 
									{
										 public long FromBanks { get; set; }
										 public long FromOthers { get; set; }
										 public long Total { get; set; }
									}
									#endregion
									/// <summary>
									/// Unmarked, so a null RupeeLoans is written as null inside
									/// TermLoans.
									/// </summary>
									public RupeeLoansIAS RupeeLoans { get; set; }
									 /// <summary>
									 /// Not derived from ForeignCurrency plus RupeeLoans.Total; the
									 /// caller fills it.
									 /// </summary>
									 public long TotalTermLoans { get; set; }
								}
								#endregion
								public BondsDebenturesIAS BondsDebentures { get; set; }
								public TermLoansIAS TermLoans { get; set; }
								 public long DeferredPymtLiabilities { get; set; }
								 public long Deposits { get; set; }
								 public long LoansReltdParties { get; set; }
								 public long LongTermMaturities { get; set; }
								 public long LiabilityComp { get; set; }
								 public long OtherLoans { get; set; }
								 /// <summary>
								 /// The borrowing lines above and TotalLTBorrowings are all
								 /// independent fields.
								 /// </summary>
								 public long TotalLTBorrowings { get; set; }
								 public long TradePayables { get; set; }
								 public long OtherFinancialLiab { get; set; }
							}
							#endregion

							#region OtherNonCurLiabilitesIAS
							public class OtherNonCurLiabilitesIAS
							{
								 public long Advances { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }
								 public long OthersTotal { get; set; }
								 public long TotalOthNonCurrLiab { get; set; }
								#region OthersNonCurrLiabIAS
								public class OthersNonCurrLiabIAS 
								{
									 public string OthersDesc { get; set; }
									 public long OthersAmount { get; set; }
								} 
								#endregion
							}
							#endregion
							/// <summary>
							/// The three object sections of non-current liabilities lack Ignore, so
							/// null ones are serialized as null.
							/// </summary>
							public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
							public ProvisionsIAS Provisions { get; set; }
							 public long DefrdTaxCurrLiabilites { get; set; }
							public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
							 /// <summary>
							 /// Caller-supplied total of the non-current section; nothing ties it
							 /// to the section totals.
							 /// </summary>
							 public long TotalNonCurrLiab { get; set; }
						}
						#endregion

						#region CurrentLiabilitiesIAS
						public class CurrentLiabilitiesIAS
						{
							#region FinancialLiabBorrowingsIAS
							public class FinancialLiabBorrowingsIAS
							{
								#region LoansRepaybleOnDemandIAS
								public class LoansRepaybleOnDemandIAS
								{
									 public long FromBanks { get; set; }
									 public long FrmOtherParties { get; set; }
									 public long TotLoansRepaybleOnDemand { get; set; }
								}
								#endregion
								/// <summary>
								/// Optional: dropped from output when null, as is the
								/// BrwngOtherLoans list.
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }
								 public long LoansFrmRelatedParties { get; set; }
								 public long Deposits { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }
								 public long OthersTotal { get; set; }
								 /// <summary>
								 /// TotalBorrowings, like OthersTotal, is stored as set.
								 /// </summary>
								 public long TotalBorrowings { get; set; }
								 public long TradePayables { get; set; }
								#region BrwngOtherLoansIAS
								public class BrwngOtherLoansIAS 
								{
									 public string OthersDesc { get; set; }
									 public long OthersAmount { get; set; }
								} 
								#endregion
							}
							#endregion

							#region OthFinancialLiabilitiesIAS
							public class OthFinancialLiabilitiesIAS
							{
								 public long CurrMatOnLTDebt { get; set; }
								 public long CurrMatFinanceOblg { get; set; }
								 public long AccrInterest { get; set; }
								 public long UnpaidDividend { get; set; }
								 public long AppMonyRecvdAllotSecurities { get; set; }
								 public long UnpaidMatDeposits { get; set; }
								 public long UnpaidMatureDebenture { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OthPayablesIAS> OthPayables { get; set; }
								 public long OthersTotal { get; set; }
								 public long TotOthFinancialLiab { get; set; }
								#region OthPayablesIAS
								public class OthPayablesIAS 
								{
									 public string OthersDesc { get; set; }
									 public long OthersAmount { get; set; }
								} 
								#endregion
							}
							#endregion

							#region OtherCuurLiabilitiesIAS
							public class OtherCuurLiabilitiesIAS
							{
								 /// <summary>
								 /// Two independent description lists, OtherAdvance and Others,
								 /// each paired with its own stored total.
								 /// </summary>
								 public long RevenueRecvdAdvance { get; set; }
								 [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OtherAdvanceIAS> OtherAdvance { get; set; }
								 public long OthersAdvTotal { get; set; }
								 [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OthersIAS> Others { get; set; }
								 public long OthersTotal { get; set; }
								 /// <summary>
								 /// TotalOthCurrLiab is set by the caller, not derived from the two
								 /// list totals.
								 /// </summary>
								 public long TotalOthCurrLiab { get; set; }
								#region OthersIAS
								public class OthersIAS 
								{
									 public string OthersDesc { get; set; }
									 public long OthersAmount { get; set; }
								} 
								#endregion
								#region OtherAdvanceIAS
								public class OtherAdvanceIAS 
								{
									 public string OthersDesc { get; set; }
									 public long OthersAmount { get; set; }
								} 
								#endregion
							}
							#endregion

							#region ProvosionsIAS
							public class ProvosionsIAS
							{
								 /// <summary>
								 /// Keys are ProvosionEmpBenft and TotalProvosions, spelled unlike
								 /// the non-current ProvisionsIAS, and renaming either changes the
								 /// emitted key.
								 /// </summary>
								 public long ProvosionEmpBenft { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public List<OthersProvisionsIAS> OthersProvisions { get; set; }
								 public long OthersTotal { get; set; }
								 public long TotalProvosions { get; set; }
								#region OthersProvisionsIAS
								public class OthersProvisionsIAS 
								{
									 public string OthersDesc { get; set; }
									 public long OthersAmount { get; set; }
								} 
								#endregion
							}
							#endregion
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }
							 /// <summary>
							 /// Emitted under the key TottalFinancialLiab exactly as spelled.
							 /// </summary>
							 public long TottalFinancialLiab { get; set; }
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public ProvosionsIAS Provosions { get; set; }
							 public long CurrTaxLiabilities { get; set; }
							 public long TotalCurrentLiab { get; set; }
							 /// <summary>
							 /// TotalEquityLiab is carried inside the current-liabilities object,
							 /// so it is absent whenever CurrentLiabilities is null and omitted.
							 /// </summary>
							 public long TotalEquityLiab { get; set; }
						}
						#endregion
						/// <summary>
						/// Both liability sections are optional and drop out of the JSON when null.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }
					}
					#endregion
					/// <summary>
					/// Unmarked: an unset Equity or Liabilities is written as null.
					/// </summary>
					public EquityIAS Equity { get; set; }
					public LiabilitiesIAS Liabilities { get; set; }
				}
				#endregion

				#region AssetsIAS
				public partial class AssetsIAS
				{
					#region NonCurrAssetsIAS
					public partial class NonCurrAssetsIAS
					{
						#region PropertyPlantEquipIAS
						public partial class PropertyPlantEquipIAS
						{
							#region FinancialAssetsIAS
							public partial class FinancialAssetsIAS
							{
								#region InvestmentsIAS
								public partial class InvestmentsIAS
								{
									 /// <summary>
									 /// Amounts are flat here, with equities and their Total
									 /// directly beside the other investment kinds.
									 /// </summary>
									 public long ListedEquities { get; set; }
									 public long UnListedEquities { get; set; }
									 public long Total { get; set; }
									 public long InvstPrfShares { get; set; }
									 public long InvstGovtTrust { get; set; }
									 public long InvstInDebenture { get; set; }
									 public long InvstInMutualFunds { get; set; }
									 public long InvstInPartnershpFirm { get; set; }
								}
								#endregion
								/// <summary>
								/// The financial-asset sections are optional and omitted when null.
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public InvestmentsIAS Investments { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public TradeReceivablesIAS TradeReceivables { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public LoansIAS Loans { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }
								 /// <summary>
								 /// This total of non-current assets sits inside FinancialAssets,
								 /// so it vanishes from output with that object.
								 /// </summary>
								 public long TotalNonCurrntAsst { get; set; }
							}
							#endregion
							 /// <summary>
							 /// Block figures are independent longs for plant, investment property,
							 /// goodwill, other intangibles and biological assets.
							 /// </summary>
							 public long GrossBlock { get; set; }
							 public long Depreciation { get; set; }
							 public long ImpairmentLosses { get; set; }
							 /// <summary>
							 /// Not derived: GrossBlock 1000, Depreciation 300 and ImpairmentLosses
							 /// 50 leave NetBlock 0 until someone sets 650.
							 /// </summary>
							 public long NetBlock { get; set; }
							 public long CapWrkProg { get; set; }
							 public long InvstPropGrossBlock { get; set; }
							 public long InvstPropDepreciation { get; set; }
							 public long InvstPropImprLosses { get; set; }
							 public long InvstPropNetBlock { get; set; }
							 public long GoodWlGrossBlock { get; set; }
							 public long GoodWlImprLosses { get; set; }
							 public long GoodWlNetBlock { get; set; }
							 public long OthIntAstGrossBlock { get; set; }
							 public long OthIntAstAmortisation { get; set; }
							 public long OthIntAstImprLosses { get; set; }
							 public long OthIntAstNetBlock { get; set; }
							 public long IntAstUndrDevlpmnt { get; set; }
							 public long BioAstGrossBlock { get; set; }
							 public long BioAstImprLosses { get; set; }
							 public long BioAstNetBlock { get; set; }
							/// <summary>
							/// FinancialAssets is emitted as a child of PropertyPlantEquip, because
							/// the property, not the class nesting, sets the JSON shape.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public FinancialAssetsIAS FinancialAssets { get; set; }
						}
						#endregion
						/// <summary>
						/// Optional; when null, every block figure and all financial assets beneath
						/// it disappear from the output.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }
					}
					#endregion
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public NonCurrAssetsIAS NonCurrAssets { get; set; }
					/// <summary>
					/// Both asset halves are optional and omitted when null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public CurrentAssetsIAS CurrentAssets { get; set; }
				}
				#endregion
				/// <summary>
				/// Unmarked, so a null EquityAndLiablities or Assets serializes as null under
				/// default settings.
				/// </summary>
				public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
				public AssetsIAS Assets { get; set; }
				 /// <summary>
				 /// Top-level total stored as given and not checked against either side of the
				 /// sheet.
				 /// </summary>
				 public long TotalAssets { get; set; }
			}
			#endregion
		}
		#endregion
	}
	#endregion
}
