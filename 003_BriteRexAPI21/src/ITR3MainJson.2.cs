/*
 * Nested data classes that Newtonsoft.Json writes to and reads from a nested JSON document of
 * amounts, names and codes, where each class maps one JSON object and each property one key of the
 * same name. Amounts are whole numbers held in long, and child objects and lists nest the classes
 * to mirror the JSON tree. Which keys get written is controlled in two ways: JsonProperty with
 * NullValueHandling.Ignore drops a property when it is null, and a public bool method named
 * ShouldSerialize plus a property name makes the serializer skip that property when it returns
 * false, which here means an empty string or a zero number. Both affect writing only, so reading
 * JSON that lacks a key leaves the property at its default of null or 0. The classes hold no
 * shared state and need no call order.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
	public partial class ITR3MainJson
	{
		public partial class ITRJSon
		{
			public partial class BaddebtdtlsJSon
			{
				/// <summary>
				/// Dropped from the output when null, but an empty list is not null and is still
				/// written as [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ITRJSon.OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
				/// <summary>
				/// Unlike the list above, these three longs have no condition and are written even
				/// when 0.
				/// </summary>
				public long OthersPANNotAvlblDtlTotal { get; set; }
				public long OthersAmtLt1Lakh { get; set; }
				public long BadDebt { get; set; }
			}
			public class BadDebtAmtDtlsJSon
			{
				/// <summary>
				/// PAN has no ShouldSerialize method, so under default serializer settings a null
				/// value is written as JSON null, while Aadhaar below is omitted when null or
				/// empty.
				/// </summary>
				public string PAN { get; set; }
				public string Aadhaar { get; set; }
				/// <summary>
				/// Newtonsoft.Json finds this method by its exact name, ShouldSerialize plus the
				/// property name, so renaming Aadhaar without renaming this method makes the key
				/// appear every time.
				/// </summary>
				public bool ShouldSerializeAadhaar()
				{
					if (string.IsNullOrEmpty(Aadhaar)) return false; else return true;
				}
				public long Amount { get; set; }
			}
			public class OthersPANNotAvlblDtlJSon
			{
				/// <summary>
				/// Name, the address strings without a method, StateCode and CountryCode are always
				/// written; only members followed by a ShouldSerialize method can drop out of the
				/// output.
				/// </summary>
				public string Name { get; set; }
				public string FlatDoorBlockNumber { get; set; }
				public string PremisesBuildingName { get; set; }
				public bool ShouldSerializePremisesBuildingName()
				{
					if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true;
				}
				public string RoadStreetPostOffice { get; set; }
				public bool ShouldSerializeRoadStreetPostOffice()
				{
					if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true;
				}
				public string AreaLocality { get; set; }
				public string TownCityDistrict { get; set; }
				public string StateCode { get; set; }
				public string CountryCode { get; set; }
				public long PinCode { get; set; }
				/// <summary>
				/// PinCode is omitted when 0 and ZipCode when null or empty, so a record with
				/// PinCode 0 and ZipCode null carries neither key, while PinCode 123456 is written
				/// as "PinCode":123456.
				/// </summary>
				public bool ShouldSerializePinCode()
				{
					if (PinCode != 0) return true; else return false;
				}
				public string ZipCode { get; set; }
				public bool ShouldSerializeZipCode()
				{
					if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
				}
				public long Amount { get; set; }
			}
			/// <summary>
			/// All three amounts are always written, zero included, as no member here has a
			/// condition.
			/// </summary>
			public class InterestexpdrtdtlsJSon
			{
				public long NonResOtherCompany { get; set; }
				public long Others { get; set; }
				public long InterestExpdr { get; set; }
			}
			/// <summary>
			/// A plain holder of seven amounts, each always written; nothing in this class derives
			/// ProfitAfterTax or AmtAvlAppr from the others, so they hold whatever the caller sets.
			/// </summary>
			public class TaxprovapprJSon
			{
				public long ProvForCurrTax { get; set; }
				public long ProvDefTax { get; set; }
				public long ProfitAfterTax { get; set; }
				public long BalBFPrevYr { get; set; }
				public long AmtAvlAppr { get; set; }
				public long TrfToReserves { get; set; }
				public long ProprietorAccBalTrf { get; set; }
			}
			/// <summary>
			/// The three business-nature classes have the same shape but differ in the code key
			/// (CodeAD, CodeADA, CodeAE), so each writes a different JSON key and they are
			/// separate, non-interchangeable types.
			/// </summary>
			public class NatOfBus44ADJSon
			{
				public string NameOfBusiness { get; set; }
				public string CodeAD { get; set; }
				public string Description { get; set; }
				/// <summary>
				/// Description is omitted when null or empty; NameOfBusiness and the code are
				/// always written.
				/// </summary>
				public bool ShouldSerializeDescription()
				{
					if (string.IsNullOrEmpty(Description)) return false; else return true;
				}
			}
			public class NatOfBus44ADAJSon
			{
				public string NameOfBusiness { get; set; }
				public string CodeADA { get; set; }
				public string Description { get; set; }
				public bool ShouldSerializeDescription()
				{
					if (string.IsNullOrEmpty(Description)) return false; else return true;
				}
			}
			public class NatOfBus44AEJSon
			{
				public string NameOfBusiness { get; set; }
				public string CodeAE { get; set; }
				public string Description { get; set; }
				public bool ShouldSerializeDescription()
				{
					if (string.IsNullOrEmpty(Description)) return false; else return true;
				}
			}
			/// <summary>
			/// Every member is always written, TonnageCapacity and HoldingPeriod included when 0,
			/// and OwnedLeasedHiredFlag is a free string the class does not check.
			/// </summary>
			public class GoodsDtlsUs44AEJSon
			{
				public string RegNumberGoodsCarriage { get; set; }
				public string OwnedLeasedHiredFlag { get; set; }
				public long TonnageCapacity { get; set; }
				public long HoldingPeriod { get; set; }
				public long PresumptiveIncome { get; set; }
			}
			/// <summary>
			/// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written, while the split
			/// amounts below appear only when nonzero: with GrsTrnOverBank 0 and
			/// GrsTrnOverAnyOthMode 250000, the output holds only the second of those two keys.
			/// </summary>
			public class Persumptiveinc44adJSon
			{
				public long GrsTrnOverOrReceipt { get; set; }
				public long GrsTrnOverBank { get; set; }
				public bool ShouldSerializeGrsTrnOverBank()
				{
					if (GrsTrnOverBank != 0) return true; else return false;
				}
				public long GrsTrnOverAnyOthMode { get; set; }
				public bool ShouldSerializeGrsTrnOverAnyOthMode()
				{
					if (GrsTrnOverAnyOthMode != 0) return true; else return false;
				}
				public long TotPersumptiveInc44AD { get; set; }
				public long PersumptiveInc44AD6Per { get; set; }
				public bool ShouldSerializePersumptiveInc44AD6Per()
				{
					if (PersumptiveInc44AD6Per != 0) return true; else return false;
				}
				public long PersumptiveInc44AD8Per { get; set; }
				public bool ShouldSerializePersumptiveInc44AD8Per()
				{
					if (PersumptiveInc44AD8Per != 0) return true; else return false;
				}
			}
			/// <summary>
			/// GrsReceipt is always written, but TotPersumptiveInc44ADA disappears when 0, so a
			/// reader of the JSON sees no key rather than a 0.
			/// </summary>
			public class Persumptiveinc44adaJSon
			{
				public long GrsReceipt { get; set; }
				public long TotPersumptiveInc44ADA { get; set; }
				public bool ShouldSerializeTotPersumptiveInc44ADA()
				{
					if (TotPersumptiveInc44ADA != 0) return true; else return false;
				}
			}
			/// <summary>
			/// Thirteen amounts, each always written including zero; the class keeps no relation
			/// between GrossProfit, Expenses and NetProfit, so they are taken as set.
			/// </summary>
			public class NobooksofaccplJSon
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
			/// Only MethodOfValClgStk carries null handling, so the other child objects below are
			/// written as JSON null when unset under default serializer settings rather than left
			/// out.
			/// </summary>
			public class PARTA_OIJSon
			{
				public string MethodOfAcct { get; set; }
				public string ChangeInAcctMethFlg { get; set; }
				public long ProfDeviatDueAcctMeth { get; set; }
				public long DecProOrIncLossUs145_2 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
				public class MethodOfValClgStkJson
				{
					public string ValRawMaterial { get; set; }
					public string ValFinishedGoods { get; set; }
					public string ChngStockValMetFlg { get; set; }
					public long EffectOnPL { get; set; }
					public long DecProOrIncLossUs145_A { get; set; }
				}
				public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
				public class NoCredToPLAmtJson
				{
					public long Section28Items { get; set; }
					public long ProformaCreditsDue { get; set; }
					public long PrevYrEscalClaim { get; set; }
					public long OthItemInc { get; set; }
					public long CapReceipt { get; set; }
					public long TotNoCredToPLAmt { get; set; }
				}
				public AmtDisallUs36Json AmtDisallUs36 { get; set; }
				public class AmtDisallUs36Json
				{
					public long StkInsurPrem { get; set; }
					public long EmpHealthInsurPrem { get; set; }
					public long EmpBonusCommSum { get; set; }
					public long IntOnBorrCap { get; set; }
					public long ZeroCoupBondDisc { get; set; }
					public long RecogPFContribAmt { get; set; }
					public long AppSuperAnnFundAmt { get; set; }
					public long PensionSchemeSec80CCD { get; set; }
					public long AppGratFundAmt { get; set; }
					public long OthFundAmt { get; set; }
					public long EmpContributionCredits { get; set; }
					public long BadDebtDoubtAmt { get; set; }
					public long BadDebtDoubtProvn { get; set; }
					public long SpecResrvTranfr { get; set; }
					public long FamPlanPromoExp { get; set; }
					public long SecuritiesPaidAmt { get; set; }
					public long MrktLossOthExpLossICDS { get; set; }
					public long OthDisallowances { get; set; }
					/// <summary>
					/// Stored as set; nothing in this class sums the amounts above into it.
					/// </summary>
					public long TotAmtDisallUs36 { get; set; }
				}
				public AmtDisallUs37Json AmtDisallUs37 { get; set; }
				public class AmtDisallUs37Json
				{
					public long CapitalNatureExp { get; set; }
					public long PersonalExp { get; set; }
					public long BusOrProfessnExp { get; set; }
					public long PoliticPartyExp { get; set; }
					public long LawVoilatPenalExp { get; set; }
					public long OthPenalFineExp { get; set; }
					public long OffenceExp { get; set; }
					public long ContigentLiability { get; set; }
					public long OthAmtNotAllowUs37 { get; set; }
					public long TotAmtDisallUs37 { get; set; }
				}
				public AmtDisallUs40Json AmtDisallUs40 { get; set; }
				public class AmtDisallUs40Json
				{
					public long NonCompChapXVIIBAmt { get; set; }
					public long NonComp40aiiChapXVIIBAmt { get; set; }
					public long NonComp40aibChapXVIIBAmt { get; set; }
					public long NonComp40aiiiChapXVIIBAmt { get; set; }
					public long TaxAmtOnProfits { get; set; }
					public long WTAmt { get; set; }
					public long RolyatyOrServiceFee { get; set; }
					public long IntSalBonPartner { get; set; }
					public long OthDisallow { get; set; }
					public long TotAmtDisallUs40 { get; set; }
					public long AmtDisallUs40PyNowAll { get; set; }
				}
				public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
				public class AmtDisallUs40AJson
				{
					public long AmtPaidUs40A2b { get; set; }
					public long AmtGT20kCash { get; set; }
					public long ProvPmtGrat { get; set; }
					public long ContToSetupTrust { get; set; }
					public long OthDisallow { get; set; }
					public long TotAmtDisallUs40A { get; set; }
				}
				/// <summary>
				/// Both 43B wrappers expose a property called AmtUs43B and so write a key of that
				/// name, but the inner types differ: the one under AmtDisall43B adds
				/// SumPayaleLoanBrToFinComp, and values cannot be assigned between the two types
				/// without copying field by field.
				/// </summary>
				public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
				public class AmtDisallUs43BPyNowAllJson
				{
					public AmtUs43BNowAllJson AmtUs43B { get; set; }
					public class AmtUs43BNowAllJson
					{
						public long TaxDutyCesAmt { get; set; }
						public long ContToEmpPFSFGF { get; set; }
						public long EmpBonusComm { get; set; }
						public long IntPayaleToFI { get; set; }
						public long IntPayaleToFISchBank { get; set; }
						public long LeaveEncashPayable { get; set; }
						public long RailwayAssetsPayable { get; set; }
						public long TotAmtUs43b { get; set; }
					}
				}
				public AmtDisall43BJson AmtDisall43B { get; set; }
				public class AmtDisall43BJson
				{
					public AmtUs43BJson AmtUs43B { get; set; }
					public class AmtUs43BJson
					{
						public long TaxDutyCesAmt { get; set; }
						public long ContToEmpPFSFGF { get; set; }
						public long EmpBonusComm { get; set; }
						public long IntPayaleToFI { get; set; }
						/// <summary>
						/// Present only in this inner type, so it is written under AmtDisall43B and
						/// never under AmtDisallUs43BPyNowAll.
						/// </summary>
						public long SumPayaleLoanBrToFinComp { get; set; }
						public long IntPayaleToFISchBank { get; set; }
						public long LeaveEncashPayable { get; set; }
						public long RailwayAssetsPayable { get; set; }
						public long TotAmtUs43b { get; set; }
					}
				}
				public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
				public class AmtExciseCustomsVATOutstandingJson
				{
					/// <summary>
					/// Refers to a type nested directly in ITRJSon, reached by its full name from
					/// this depth of nesting.
					/// </summary>
					public ITR3MainJson.ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
				}
				/// <summary>
				/// DeemedProfUs33ABs has no ShouldSerialize method and is written even when 0,
				/// unlike DeemedProfUs33AB and DeemedProfUs33ABA below, which drop out when 0.
				/// </summary>
				public long DeemedProfUs33ABs { get; set; }
				public long DeemedProfUs33AB { get; set; }
				public bool ShouldSerializeDeemedProfUs33AB()
				{
					if (DeemedProfUs33AB != 0) return true; else return false;
				}
				public long DeemedProfUs33ABA { get; set; }
				public bool ShouldSerializeDeemedProfUs33ABA()
				{
					if (DeemedProfUs33ABA != 0) return true; else return false;
				}
				public long ProfTaxAmtUs41 { get; set; }
				public long PriorAmtIncCrDrPL { get; set; }
				public long AmountOfExpDisAllwUs14A { get; set; }
				/// <summary>
				/// With neither an attribute nor a ShouldSerialize method, this string is written
				/// as null when unset under default serializer settings.
				/// </summary>
				public string ScheduleTPSAFlg { get; set; }
			}
			/// <summary>
			/// Either concern may be null and is then left out, so the JSON can hold a trading
			/// block, a manufacturing block, both or neither; all three lists inside share the
			/// QuantitDetJson row type.
			/// </summary>
			public class PARTA_QDJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TradingconcernJSon TradingConcern { get; set; }
				public class TradingconcernJSon
				{
					/// <summary>
					/// This list and the two under ManfactrConcern have no null handling of their
					/// own, so under default settings a null list is written as null rather than
					/// omitted.
					/// </summary>
					public List<QuantitDetJson> QuantitDet { get; set; }
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ManfactrconcernJSon ManfactrConcern { get; set; }
				public class ManfactrconcernJSon
				{
					public RawmaterialJSon RawMaterial { get; set; }
					public class RawmaterialJSon
					{
						public List<QuantitDetJson> QuantitDet { get; set; }
					}
					public FinishrbyprodJSon FinishrByProd { get; set; }
					public class FinishrbyprodJSon
					{
						public List<QuantitDetJson> QuantitDet { get; set; }
					}
				}
				/// <summary>
				/// One row shape serves trading, raw material and finished goods; the members
				/// followed by a ShouldSerialize method drop out when 0, while OpeningStock,
				/// PurchaseQty, SaleQty, ClgStock and AnyShortExces are always written.
				/// </summary>
				public class QuantitDetJson
				{
					public string ItemName { get; set; }
					public string UnitOfMeasure { get; set; }
					public long OpeningStock { get; set; }
					public long PurchaseQty { get; set; }
					public long PrevYrConsum { get; set; }
					public bool ShouldSerializePrevYrConsum()
					{
						if (PrevYrConsum != 0) return true; else return false;
					}
					public long PrevyrManfact { get; set; }
					public bool ShouldSerializePrevyrManfact()
					{
						if (PrevyrManfact != 0) return true; else return false;
					}
					public long SaleQty { get; set; }
					public long ClgStock { get; set; }
					public long yldFinisProd { get; set; }
					/// <summary>
					/// Matches the lower-case property name yldFinisProd exactly, since
					/// Newtonsoft.Json pairs the method and property by that case-sensitive name.
					/// </summary>
					public bool ShouldSerializeyldFinisProd()
					{
						if (yldFinisProd != 0) return true; else return false;
					}
					/// <summary>
					/// PercentYld is a long, so a yield is held as a whole number, and a value of 0
					/// is omitted rather than written.
					/// </summary>
					public long PercentYld { get; set; }
					public bool ShouldSerializePercentYld()
					{
						if (PercentYld != 0) return true; else return false;
					}
					public long AnyShortExces { get; set; }
				}
			}
			/// <summary>
			/// The Salaries list is omitted when null; each entry carries its own nested detail
			/// blocks, and the totals further down stay as the caller sets them.
			/// </summary>
			public class ScheduleSJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<SalariesJson> Salaries { get; set; }
				public class SalariesJson
				{
					public string NameOfEmployer { get; set; }
					public string NatureOfEmployment { get; set; }
					public string TANofEmployer { get; set; }
					/// <summary>
					/// TANofEmployer is dropped when null or empty, while NameOfEmployer and
					/// NatureOfEmployment are always written.
					/// </summary>
					public bool ShouldSerializeTANofEmployer()
					{
						if (string.IsNullOrEmpty(TANofEmployer)) return false; else return true;
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public AddressDetailJson AddressDetail { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SalarysJson Salarys { get; set; }
					/// <summary>
					/// The three long amounts are always written, and each one's nature breakdown
					/// is omitted when null, so an amount can appear without its detail list.
					/// </summary>
					public class SalarysJson
					{
						public long GrossSalary { get; set; }
						public long Salary { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NatureOfSalaryJson NatureOfSalary { get; set; }
						public long ValueOfPerquisites { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
						public long ProfitsinLieuOfSalary { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
					}
					/// <summary>
					/// Each of the three nature classes declares its own OthersIncDtlsJson; the
					/// members are identical, but the types are separate, so a row built for the
					/// salary list cannot be added to the perquisites or profits list.
					/// </summary>
					public class NatureOfSalaryJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							/// <summary>
							/// OthNatOfInc is omitted when null or empty, so a row that uses only
							/// NatureDesc and OthAmount produces just those two keys.
							/// </summary>
							public bool ShouldSerializeOthNatOfInc()
							{
								if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
							}
							public long OthAmount { get; set; }
						}
					}
					public class NatureOfPerquisitesJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							public bool ShouldSerializeOthNatOfInc()
							{
								if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
							}
							public long OthAmount { get; set; }
						}
					}
					public class NatureOfProfitInLieuOfSalaryJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							public bool ShouldSerializeOthNatOfInc()
							{
								if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
							}
							public long OthAmount { get; set; }
						}
					}
				}
				/// <summary>
				/// TotalGrossSalary, NetSalary and the deduction amounts are plain stored values;
				/// nothing here derives them from the Salaries list.
				/// </summary>
				public long TotalGrossSalary { get; set; }
				public long AllwncExtentExemptUs10 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
				public class AllwncExemptUs10Json
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
					/// <summary>
					/// Shaped like OthersIncDtlsJson but with Sal-prefixed keys, and SalOthNatOfInc
					/// is likewise omitted when null or empty.
					/// </summary>
					public class AllwncExemptUs10DtlsJson
					{
						public string SalNatureDesc { get; set; }
						public string SalOthNatOfInc { get; set; }
						public bool ShouldSerializeSalOthNatOfInc()
						{
							if (string.IsNullOrEmpty(SalOthNatOfInc)) return false; else return true;
						}
						public long SalOthAmount { get; set; }
					}
				}
				public long NetSalary { get; set; }
				public long DeductionUS16 { get; set; }
				public long DeductionUnderSection16ia { get; set; }
				public long EntertainmntalwncUs16ii { get; set; }
				public long ProfessionalTaxUs16iii { get; set; }
				public long TotIncUnderHeadSalaries { get; set; }
			}
			public partial class ScheduleHPJson
			{
				/// <summary>
				/// PropertyDetails is omitted when null; each entry describes one property, with
				/// optional co-owner and tenant lists.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<PropertyDetailsJson> PropertyDetails { get; set; }
				public partial class PropertyDetailsJson
				{
					public long HPSNo { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
					public string PropertyOwner { get; set; }
					/// <summary>
					/// This string uses only null handling, so null drops the key but an empty
					/// string is still written as "", unlike the ShouldSerialize members that also
					/// skip empty strings.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string PropertyOwnerOther { get; set; }
					public string PropCoOwnedFlg { get; set; }
					/// <summary>
					/// A double that is always written; the class does not check it against the
					/// co-owners' PercentShareProperty values.
					/// </summary>
					public double AsseseeShareProperty { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<CoOwnersJson> CoOwners { get; set; }
					public class CoOwnersJson
					{
						public long CoOwnersSNo { get; set; }
						public string NameCoOwner { get; set; }
						public string PAN_CoOwner { get; set; }
						public bool ShouldSerializePAN_CoOwner()
						{
							if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true;
						}
						public string Aadhaar_CoOwner { get; set; }
						public bool ShouldSerializeAadhaar_CoOwner()
						{
							if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true;
						}
						public double PercentShareProperty { get; set; }
						/// <summary>
						/// Compares exactly with 0.0, so only a zero share, including -0.0, is
						/// dropped, while 0.5 is written as 0.5.
						/// </summary>
						public bool ShouldSerializePercentShareProperty()
						{
							if (PercentShareProperty == 0.0) return false; else return true;
						}
					}
					/// <summary>
					/// ifLetOut is a plain string with no check; TenantDetails and Rentdetails do
					/// not depend on it and are left out only when null.
					/// </summary>
					public string ifLetOut { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<TenantDetailsJson> TenantDetails { get; set; }
					public class TenantDetailsJson
					{
						/// <summary>
						/// TenantSNo is an int, unlike the long serial numbers HPSNo and
						/// CoOwnersSNo, so values above int.MaxValue cannot be held in it.
						/// </summary>
						public int TenantSNo { get; set; }
						public string NameofTenant { get; set; }
						public string PANofTenant { get; set; }
						public bool ShouldSerializePANofTenant()
						{
							if (string.IsNullOrEmpty(PANofTenant)) return false; else return true;
						}
						public string AadhaarofTenant { get; set; }
						public bool ShouldSerializeAadhaarofTenant()
						{
							if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true;
						}
						/// <summary>
						/// A third identifier string next to PAN and Aadhaar; each of the three is
						/// omitted on its own when null or empty.
						/// </summary>
						public string PANTANofTenant { get; set; }
						public bool ShouldSerializePANTANofTenant()
						{
							if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true;
						}
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public RentdetailsJson Rentdetails { get; set; }
				}
				/// <summary>
				/// Both amounts sit on ScheduleHPJson itself, outside the per-property list, and
				/// are always written; TotalIncomeChargeableUnHP is not computed from
				/// PropertyDetails here.
				/// </summary>
				public long PassThroghIncome { get; set; }
				public long TotalIncomeChargeableUnHP { get; set; }
			}
		}
	}
}
