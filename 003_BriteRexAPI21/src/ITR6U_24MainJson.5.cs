/*
 * Plain data classes, nested inside ITRJSon, that Newtonsoft.Json writes to and reads from JSON
 * for income, expense, tax-provision, appropriation, manufacturing and trading figures. They hold
 * no logic beyond serialization rules. Amounts are long auto-properties and are always written.
 * Object and list members marked NullValueHandling.Ignore drop out when null. ShouldSerialize
 * methods drop selected strings when null or empty, and PinCode when zero. A caller builds the
 * tree top-down, for example a DebitPlAcntJSon with EmployeeComp and BadDebtDtls set, and hands
 * the root to the serializer, which by default uses each property name as its JSON key.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {

		public partial class ITRJSon
		{
			public partial class OthIncomeJSon
			{
				/// <summary>
				/// Amounts are long, so they hold whole numbers only. With no attribute and no null
				/// state, each is written even when it is 0, and a key missing from input JSON
				/// leaves it at 0.
				/// </summary>
				public long ProfitOnSaleFixedAsset { get; set; }

				public long ProfitOnInvChrSTT { get; set; }

				public long ProfitOnOthInv { get; set; }

				public long ProfitOnCurrFluct { get; set; }

				public long ProfitOnCnvInvntryToCapAsst { get; set; }

				public long ProfitOnAgriIncome { get; set; }
				/// <summary>
				/// Ignore works in both directions. A null list is left out when writing, and a
				/// JSON null for this key is skipped when reading. An empty list is not null, so it
				/// is written as [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

				public long MiscOthIncome { get; set; }

				/// <summary>
				/// An auto-property: it returns whatever was assigned and is not summed from the
				/// fields above. Keeping it equal to its parts is up to whoever fills the object.
				/// </summary>
				public long TotOthIncome { get; set; }

				/// <summary>
				/// Entry type for OtherIncDtls, keyed NatureOfIncome and Amount. The same-named
				/// nested type in Othincome1JSon writes OthersDesc and OthersAmount instead, so the
				/// two cannot be swapped.
				/// </summary>
				public class OtherIncDtlsJson
				{
					public string NatureOfIncome { get; set; }

					public long Amount { get; set; }
				}

			}

			public partial class DebitsToPLJSon
			{
				/// <summary>
				/// Either half may be null and is then omitted, so a debits section can carry only
				/// expense lines or only tax provisions.
				/// </summary>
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
				/// Breakdowns such as EmployeeComp and Insurances are separate objects. When unset
				/// they are absent from the JSON rather than written as zeros, while the sibling
				/// long amounts still appear as 0.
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
				/// <summary>
				/// CommissionExpdrDtlsJSo, RoyalityDtlsJSon and ProfessionalConstDtlsJSon share the
				/// NonResOtherCompany, Others and Total shape but are distinct classes. An instance
				/// of one cannot be assigned to another's property.
				/// </summary>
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
				/// This resolves to the OtherExpensesDtlsJson nested in this class, keyed
				/// ExpenseNature and Amount. OtherExpenses below is a separate stored long and is
				/// not derived from this list.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

				public long OtherExpenses { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public BadDebtDtlsJSon BadDebtDtls { get; set; }

				public long ProvForBadDoubtDebt { get; set; }

				public long OthProvisionsExpdr { get; set; }

				public long PBIDTA { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }

				public long DepreciationAmort { get; set; }

				/// <summary>
				/// PBT, like PBIDTA, is a stored figure. Nothing here subtracts DepreciationAmort
				/// or interest from PBIDTA to produce it.
				/// </summary>
				public long PBT { get; set; }

				public class OtherExpensesDtlsJson
				{
					public string ExpenseNature { get; set; }

					public long Amount { get; set; }
				}
				public partial class BadDebtDtlsJSon
				{
					/// <summary>
					/// Each list and its total are independent members. BadDebtAmtDtlsTotal is not
					/// computed from BadDebtAmtDtls, so a null list is omitted while its total is
					/// still written, 0 included.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

					public long BadDebtAmtDtlsTotal { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

					public long OthersPANNotAvlblDtlTotal { get; set; }

					public long OthersAmtLt1Lakh { get; set; }

					public long BadDebt { get; set; }

					/// <summary>
					/// One bad-debt entry. PAN and Amount have no condition and are always written;
					/// under default settings a null PAN appears as null. Aadhaar is written only
					/// when it is non-empty.
					/// </summary>
					public class BadDebtAmtDtlsJson
					{
						public string PAN { get; set; }

						public string Aadhaar { get; set; }

						/// <summary>
						/// Newtonsoft.Json finds this method by name and writes Aadhaar only when
						/// it returns true. Null and "" are both dropped, but IsNullOrEmpty does
						/// not trim, so " " is written unchanged. The check affects only writing: a
						/// JSON Aadhaar is still read into the property.
						/// </summary>
						public bool ShouldSerializeAadhaar()
						{
							if (string.IsNullOrEmpty(Aadhaar))
								return false;
							return true;
						}
						public long Amount { get; set; }
					}

					/// <summary>
					/// An entry for a party identified by name and address instead of PAN. Name,
					/// FlatDoorBlockNumber, TownCityDistrict, StateCode, CountryCode and Amount are
					/// written unconditionally. The other address parts are optional.
					/// </summary>
					public class OthersPANNotAvlblDtlJson
					{
						public string Name { get; set; }

						public string FlatDoorBlockNumber { get; set; }

						public string PremisesBuildingName { get; set; }

						public bool ShouldSerializePremisesBuildingName()
						{
							if (string.IsNullOrEmpty(PremisesBuildingName))
								return false;
							return true;
						}
						public string RoadStreetPostOffice { get; set; }

						public bool ShouldSerializeRoadStreetPostOffice()
						{
							if (string.IsNullOrEmpty(RoadStreetPostOffice))
								return false;
							return true;
						}
						public string AreaLocality { get; set; }

						public bool ShouldSerializeAreaLocality()
						{
							if (string.IsNullOrEmpty(AreaLocality))
								return false;
							return true;
						}
						public string TownCityDistrict { get; set; }

						public string StateCode { get; set; }

						public string CountryCode { get; set; }

						/// <summary>
						/// ZipCode and PinCode are each dropped by their own ShouldSerialize
						/// method, independently of each other. An entry can therefore carry
						/// either, both or neither.
						/// </summary>
						public string ZipCode { get; set; }

						public bool ShouldSerializeZipCode()
						{
							if (string.IsNullOrEmpty(ZipCode))
								return false;
							return true;
						}
						public long PinCode { get; set; }

						/// <summary>
						/// Unlike the string checks, this tests the number. PinCode 0, which is
						/// also what a missing key leaves, is omitted; any other value, negative
						/// included, is written. As a result, an explicit 0 can never be sent.
						/// </summary>
						public bool ShouldSerializePinCode()
						{
							if (PinCode != 0)
								return true;
							return false;
						}
						public long Amount { get; set; }
					}
				}
			}

			public partial class EmployeeCompJSon
			{
				public long SalsWages { get; set; }

				public long Bonus { get; set; }

				public long MedExpReimb { get; set; }

				public long LeaveEncash { get; set; }

				public long LeaveTravelBenft { get; set; }

				public long ContToSuperAnnFund { get; set; }

				public long ContToPF { get; set; }

				public long ContToGratFund { get; set; }

				public long ContToOthFund { get; set; }

				public long OthEmpBenftExpdr { get; set; }

				/// <summary>
				/// A stored total. SalsWages through OthEmpBenftExpdr are not added up to form it.
				/// </summary>
				public long TotEmployeeComp { get; set; }

				public string AnyCompPaidToNonRes { get; set; }

				/// <summary>
				/// AnyCompPaidToNonRes is left out when null or empty. AmtPaidToNonRes below has no
				/// such check and is always written, 0 included, so the amount can appear without
				/// the flag.
				/// </summary>
				public bool ShouldSerializeAnyCompPaidToNonRes()
				{
					if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
						return false;
					return true;
				}
				public long AmtPaidToNonRes { get; set; }
			}

			public partial class InsurancesJSon
			{
				public long MedInsur { get; set; }

				public long LifeInsur { get; set; }

				public long KeyManInsur { get; set; }

				public long OthInsur { get; set; }

				/// <summary>
				/// A stored total, not the sum of the four insurance fields above.
				/// </summary>
				public long TotInsurances { get; set; }
			}

			public partial class CommissionExpdrDtlsJSo
			{
				public long NonResOtherCompany { get; set; }

				public long Others { get; set; }

				public long Total { get; set; }
			}

			public partial class RoyalityDtlsJSon
			{
				public long NonResOtherCompany { get; set; }

				public long Others { get; set; }

				public long Total { get; set; }
			}

			public partial class ProfessionalConstDtlsJSon
			{
				public long NonResOtherCompany { get; set; }

				public long Others { get; set; }

				public long Total { get; set; }
			}

			public partial class RatesTaxesPaysJSon
			{
				/// <summary>
				/// This is the only member. When it is null it is ignored, so a RatesTaxesPaysJSon
				/// instance serializes as {} rather than being omitted by its parent.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
			}
			public partial class InterestExpdrtDtlsJSon
			{
				public long NonResOtherCompany { get; set; }

				public long Others { get; set; }

				/// <summary>
				/// Unlike the commission, royalty-details and professional-details classes, the
				/// summary amount here is keyed InterestExpdr, not Total.
				/// </summary>
				public long InterestExpdr { get; set; }
			}

			public partial class TaxProvApprJSon
			{
				public long ProvForCurrTax { get; set; }

				public long ProvDefTax { get; set; }

				public long ProfitAfterTax { get; set; }

				public long BalBFPrevYr { get; set; }

				/// <summary>
				/// A stored figure. ProfitAfterTax and BalBFPrevYr are not added here to produce
				/// it, and TotAppropriations inside Appropriations is likewise stored as given.
				/// </summary>
				public long AmtAvlAppr { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AppropriationsJSon Appropriations { get; set; }

				public long PartnerAccBalTrf { get; set; }
			}
			public partial class AppropriationsJSon
			{
				public long TrfToReserves { get; set; }

				public long ProposedDividend { get; set; }

				public long TaxOnDividend { get; set; }

				public long AppropriationsCSR { get; set; }

				public long AnyOtherAppr { get; set; }

				public long TotAppropriations { get; set; }
			}

			public partial class ManufacturingAccountIndASJSon
			{
				/// <summary>
				/// OpeningInventory and ClosingStock lack NullValueHandling.Ignore. Unlike most
				/// object members here, a null value follows the serializer's own setting, which by
				/// default writes the key with null instead of dropping it.
				/// </summary>
				public Openinginventory1JSon OpeningInventory { get; set; }

				public Closingstock1JSon ClosingStock { get; set; }

				public long CostOfGoodsPrdcd { get; set; }
			}

			public partial class Openinginventory1JSon
			{
				public long OpngStckRawMat { get; set; }

				public long OpngStckWrkinPrgrs { get; set; }

				/// <summary>
				/// A stored total. OpngStckRawMat and OpngStckWrkinPrgrs are not summed into it,
				/// and the same holds for TotalFactoryOverheads and TotalDebtsManfctrngAcc below.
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

				public long TotalFactoryOverheads { get; set; }

				public long TotalDebtsManfctrngAcc { get; set; }
			}

			public partial class Closingstock1JSon
			{
				public long ClsngStckRawMaterial { get; set; }

				public long ClsngStckWrkInPrgrs { get; set; }

				public long ClsngStckTotal { get; set; }
			}

			public partial class TradingAccountIndASJSon
			{
				public long SaleOfGoods { get; set; }

				public long SaleOfServices { get; set; }
				/// <summary>
				/// Entries are keyed OperatingRevenueName and OperatingRevenueAmt.
				/// OperatingRevenueTotal is stored separately and is written even when this list is
				/// null and omitted.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

				public long OperatingRevenueTotal { get; set; }

				public long SalesGrossReceiptsTotal { get; set; }

				public long GrossRcptFromProfession { get; set; }
				/// <summary>
				/// This is ExciseCustomsVATJson, a different type from ExciseCustomsVATWithCess
				/// under RatesTaxesPays and ExciseCustomsVATWithCustomJson under DutyTaxPay. Values
				/// cannot be moved between them without conversion.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

				public long TotRevenueFrmOperations { get; set; }

				public long ClsngStckOfFinishedStcks { get; set; }

				/// <summary>
				/// The property name is the JSON key, so renaming it changes the key in the output.
				/// </summary>
				public long TardingAccTotCred { get; set; }

				public long OpngStckOfFinishedStcks { get; set; }

				public long Purchases { get; set; }

				public long DirectExpenses { get; set; }

				public long CarriageInward { get; set; }

				public long PowerAndFuel { get; set; }
				/// <summary>
				/// Entries are keyed NatureOfDirectExpense and Amount. TotOthDirectExpenses is a
				/// separate stored value.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

				public long TotOthDirectExpenses { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Dutytaxpay1JSon DutyTaxPay { get; set; }

				public long GoodsCostPrdcdFrmMA { get; set; }

				public long GrossProfitFrmBusProf { get; set; }

				public long IntradayTradingTurnOver { get; set; }

				public long IntradayTradingIncome { get; set; }

				public class OtherDirectExpensesJson
				{
					public string NatureOfDirectExpense { get; set; }

					public long Amount { get; set; }
				}

				public class OtherOperatingRevenueDtlsJson
				{
					public string OperatingRevenueName { get; set; }

					public long OperatingRevenueAmt { get; set; }
				}
			}

			public partial class Dutytaxpay1JSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
			}

			public partial class PARTA_PLIndASJSon
			{
				/// <summary>
				/// Mirrors DebitsToPLJSon but uses the separately declared *1JSon types and adds
				/// OtherComprnsvInc. Any of the three sections may be null and is then omitted.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Creditstopl1JSon CreditsToPL { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Debitstopl1JSon DebitsToPL { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OtherComprnsvIncJSon OtherComprnsvInc { get; set; }
			}
			public partial class Creditstopl1JSon
			{
				public long GrossProfitTrnsfFrmTrdAcc { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Othincome1JSon OthIncome { get; set; }

				/// <summary>
				/// Stored as given: GrossProfitTrnsfFrmTrdAcc and TotOthIncome inside OthIncome are
				/// not added up here.
				/// </summary>
				public long TotCreditsToPL { get; set; }
			}

			public partial class Othincome1JSon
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
				/// This resolves to the OtherIncDtlsJson nested in Othincome1JSon, not the one in
				/// OthIncomeJSon. Entries here serialize as OthersDesc and OthersAmount.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

				public long MiscOthIncome { get; set; }

				public long TotOthIncome { get; set; }

				public class OtherIncDtlsJson
				{
					public string OthersDesc { get; set; }

					public long OthersAmount { get; set; }
				}

			}
			public partial class Debitstopl1JSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Debitplacnt1JSon DebitPlAcnt { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Taxprovappr1JSon TaxProvAppr { get; set; }
			}

			public partial class Debitplacnt1JSon
			{
				public long Freight { get; set; }

				public long ConsumptionOfStores { get; set; }

				public long PowerFuel { get; set; }

				public long RentExpdr { get; set; }

				public long RepairsBldg { get; set; }

				public long RepairMach { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Employeecomp1JSon EmployeeComp { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Insurances1JSon Insurances { get; set; }

				public long StaffWelfareExp { get; set; }

				public long Entertainment { get; set; }

				public long Hospitality { get; set; }

				public long Conference { get; set; }

				public long SalePromoExp { get; set; }

				public long Advertisement { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Commissionexpdrdtls1JSon CommissionExpdrDtls { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Royalitydtls1JSon RoyalityDtls { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Professionalconstdtls1JSon ProfessionalConstDtls { get; set; }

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
				public Ratestaxespays1JSon RatesTaxesPays { get; set; }

				public long AuditFee { get; set; }
				/// <summary>
				/// This resolves to the OtherExpensesDtlsJson nested in Debitplacnt1JSon below. It
				/// has the same keys as the type in DebitPlAcntJSon but is a distinct type.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

				public long OtherExpenses { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Baddebtdtls1JSon BadDebtDtls { get; set; }

				public long ProvForBadDoubtDebt { get; set; }

				public long OthProvisionsExpdr { get; set; }

				public long PBIDTA { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }

				public long DepreciationAmort { get; set; }

				public long PBT { get; set; }

				/// <summary>
				/// Mirrors the entry type in BadDebtDtlsJSon, including the rule that Aadhaar is
				/// written only when non-empty.
				/// </summary>
				public class BadDebtAmtDtlsJson
				{
					public string PAN { get; set; }

					public string Aadhaar { get; set; }

					public bool ShouldSerializeAadhaar()
					{
						if (string.IsNullOrEmpty(Aadhaar))
							return false;
						return true;
					}
					public long Amount { get; set; }
				}

				public class OtherExpensesDtlsJson
				{
					public string ExpenseNature { get; set; }

					public long Amount { get; set; }
				}
			}

			public partial class Employeecomp1JSon
			{
				public long SalsWages { get; set; }

				public long Bonus { get; set; }

				public long MedExpReimb { get; set; }

				public long LeaveEncash { get; set; }

				public long LeaveTravelBenft { get; set; }

				public long ContToSuperAnnFund { get; set; }

				public long ContToPF { get; set; }

				public long ContToGratFund { get; set; }

				public long ContToOthFund { get; set; }

				public long OthEmpBenftExpdr { get; set; }

				public long TotEmployeeComp { get; set; }

				public string AnyCompPaidToNonRes { get; set; }

				/// <summary>
				/// Same rule as in EmployeeCompJSon: the flag is dropped when null or empty, while
				/// AmtPaidToNonRes is always written.
				/// </summary>
				public bool ShouldSerializeAnyCompPaidToNonRes()
				{
					if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
						return false;
					return true;
				}
				public long AmtPaidToNonRes { get; set; }
			}

			public partial class Insurances1JSon
			{
				public long MedInsur { get; set; }

				public long LifeInsur { get; set; }

				public long KeyManInsur { get; set; }

				public long OthInsur { get; set; }

				public long TotInsurances { get; set; }
			}

			public partial class Commissionexpdrdtls1JSon
			{
				public long NonResOtherCompany { get; set; }

				public long Others { get; set; }

				public long Total { get; set; }
			}

			public partial class Royalitydtls1JSon
			{
				public long NonResOtherCompany { get; set; }

				public long Others { get; set; }

				public long Total { get; set; }
			}

			public partial class Professionalconstdtls1JSon
			{
				public long NonResOtherCompany { get; set; }

				public long Others { get; set; }

				public long Total { get; set; }
			}

			public partial class Ratestaxespays1JSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
			}

			public partial class Baddebtdtls1JSon
			{
				/// <summary>
				/// Here both lists come before their totals, whereas BadDebtDtlsJSon interleaves
				/// them. Newtonsoft.Json normally writes properties in declaration order, so the
				/// key order in the output differs between the two.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

				public long BadDebtAmtDtlsTotal { get; set; }

				public long OthersPANNotAvlblDtlTotal { get; set; }

				public long OthersAmtLt1Lakh { get; set; }

				public long BadDebt { get; set; }

				public partial class OthersPANNotAvlblDtlJson
				{
					public string Name { get; set; }

					public string FlatDoorBlockNumber { get; set; }

					public string PremisesBuildingName { get; set; }

					/// <summary>
					/// PremisesBuildingName is written only when neither null nor empty, as in the
					/// address type under BadDebtDtlsJSon. This is nevertheless a separate nested
					/// type with its own members.
					/// </summary>
					public bool ShouldSerializePremisesBuildingName()
					{
						if (string.IsNullOrEmpty(PremisesBuildingName))
							return false;
						return true;
					}
					public string RoadStreetPostOffice { get; set; }
				}
			}
		}
	}
}
