/*
 * Defines the nested data classes that Newtonsoft.Json turns into and reads from the JSON for a
 * return's general, balance-sheet, manufacturing and trading sections. The classes sit inside the
 * partial ITR5UMainJson.ITRJson.ITR5Json. The default contract resolver uses each property name as
 * its JSON key, so renaming a property changes the output. Properties are plain auto-properties:
 * every total is stored exactly as the caller sets it and is never added up from its parts. Output
 * is trimmed by two Newtonsoft conventions: public bool ShouldSerializeX() methods, and
 * JsonProperty attributes with NullValueHandling.Ignore.
 */
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5UMainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
				public partial class PartA_GEN2Json
				{
					/// <summary>
					/// All three values are strings, the audit date included. With no
					/// ShouldSerialize method or null-handling attribute, each one is written even
					/// when unset, as JSON null under default serializer settings.
					/// </summary>
					public class AuditDetailsJson
					{
						public string AuditedSection { get; set; }
						public string AuditFlag { get; set; }
						public string DateOfAudit { get; set; }
					}

					public class AuditReportDetailsJson
					{
						public string AuditReportAct { get; set; }
						public string AuditReportActOthers { get; set; }
						/// <summary>
						/// Newtonsoft finds this method by the ShouldSerialize-plus-property-name
						/// convention. It affects writing only, so a JSON input without the key
						/// still deserializes and leaves the property null. Both null and ""
						/// suppress the key.
						/// </summary>
						public bool ShouldSerializeAuditReportActOthers()
						{ if (string.IsNullOrEmpty(this.AuditReportActOthers)) return false; else return true; }
						public string AuditReportSection { get; set; }
						public string OtherITActFlag { get; set; }
						public string AuditReportDate { get; set; }
					}

					/// <summary>
					/// Wraps the list so it appears in the JSON as an object holding a
					/// PrevYrMemPartDtls array, not as a bare array.
					/// </summary>
					public class PrevYrMemPartJson
					{
						public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
					}

					public class PrevYrMemPartDtlsJson
					{
						public string PartnerName { get; set; }
						public string AdmRet { get; set; }
						public string AdmRetDate { get; set; }
						/// <summary>
						/// Written as a floating-point number. On reading, a missing key leaves it
						/// at 0.
						/// </summary>
						public Double SharePercentage { get; set; }
					}

					/// <summary>
					/// The four identifier strings PAN, AadhaarCardNo, AadhaarEnrolmentId and
					/// LLPIdentificationNo are left out when null or empty. The remaining strings
					/// and all numeric fields are always written, so an unset RemunerationPaid
					/// appears as 0.
					/// </summary>
					public class PartnerOrMemberInfoJson
					{
						public string PartnerForeignCompFlg { get; set; }
						public double PercentageOfShareForeignComp { get; set; }
						public string TotIncFrmMemberOfAop { get; set; }
						public string PartnerOrMemberName { get; set; }
						/// <summary>
						/// The type of this property is the class nested just below, not a type
						/// shared with other sections.
						/// </summary>
						public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
						public double SharePercentage { get; set; }
						public string PAN { get; set; }
						public bool ShouldSerializePAN()
						{ if (string.IsNullOrEmpty(this.PAN)) return false; else return true; }
						public string AadhaarCardNo { get; set; }
						public bool ShouldSerializeAadhaarCardNo()
						{ if (string.IsNullOrEmpty(this.AadhaarCardNo)) return false; else return true; }
						public string AadhaarEnrolmentId { get; set; }
						public bool ShouldSerializeAadhaarEnrolmentId()
						{ if (string.IsNullOrEmpty(this.AadhaarEnrolmentId)) return false; else return true; }
						public string LLPIdentificationNo { get; set; }
						public bool ShouldSerializeLLPIdentificationNo()
						{ if (string.IsNullOrEmpty(this.LLPIdentificationNo)) return false; else return true; }
						public string Status { get; set; }
						public long RemunerationPaid { get; set; }
						public double RateOfInterest { get; set; }
						public class AddressDetailWithZipCodeJson
						{
							public string AddrDetail { get; set; }
							public string CityOrTownOrDistrict { get; set; }
							public string StateCode { get; set; }
							public string CountryCode { get; set; }
							public long PinCode { get; set; }
							/// <summary>
							/// PinCode is the only numeric member in these classes with a
							/// serialization condition. A value of 0, the default when nothing was
							/// set, drops the key. For example, PinCode = 0 with ZipCode = "12345"
							/// writes only the ZipCode key, and PinCode = 560001 with ZipCode = ""
							/// writes only PinCode.
							/// </summary>
							public bool ShouldSerializePinCode() { if (this.PinCode != 0) return true; else return false; }
							public string ZipCode { get; set; }
							public bool ShouldSerializeZipCode()
							{ if (string.IsNullOrEmpty(this.ZipCode)) return false; else return true; }
						}
					}

					/// <summary>
					/// Holds seven string flags with no conditions, so each one is emitted even
					/// when null.
					/// </summary>
					public class PvtDiscretioneryTrustJson
					{
						public string PvtDiscTrustShareFlg { get; set; }
						public string PvtDiscTrustBusIncFlg { get; set; }
						public string PvtDiscTrustWillFlg { get; set; }
						public string PvtDiscTrustBasicFlg { get; set; }
						public string PvtDiscTrustReceivableFlg { get; set; }
						public string PvtDiscTrustRelativesFlg { get; set; }
						public string PvtDiscTrustBusProfFlg { get; set; }
					}

					public class NatOfBusJson
					{
						public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
						/// <summary>
						/// In each entry Code is always written. TradeName1 and Description are
						/// dropped when null or empty, so one entry can be as small as just its
						/// code.
						/// </summary>
						public class NatureOfBusinessJson
						{
							public string Code { get; set; }
							public string TradeName1 { get; set; }
							public bool ShouldSerializeTradeName1() { if (string.IsNullOrEmpty(this.TradeName1)) return false; else return true; }
							public string Description { get; set; }
							public bool ShouldSerializeDescription() { if (string.IsNullOrEmpty(this.Description)) return false; else return true; }
						}
					}
				}

				/// <summary>
				/// PreviouslyFiledForThisAY has no condition and is always written. The
				/// ShouldSerialize method placed next to it belongs to the separate
				/// PreviouslyFiledForThisAY_139_8A property. Its name must match that property
				/// exactly, or Newtonsoft will not call it.
				/// </summary>
				public class PartA_139_8AJson
				{

					public string PAN { get; set; }
					public string Name { get; set; }
					public string PreviouslyFiledForThisAY { get; set; }
					public bool ShouldSerializePreviouslyFiledForThisAY_139_8A() { if (string.IsNullOrEmpty(this.PreviouslyFiledForThisAY_139_8A)) return false; else return true; }
					public string PreviouslyFiledForThisAY_139_8A { get; set; }
					/// <summary>
					/// Leaves the Applicable_139_8A key out entirely when the object is null,
					/// instead of writing null. The same attribute guards UpdatingInc and
					/// RetrntoRedCarriedFL below.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Applicable_139_8AJson Applicable_139_8A { get; set; }
					public string LaidOutIn_139_8A { get; set; }
					public string ITRFormUpdatingInc { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public UpdatingIncJson UpdatingInc { get; set; }
					/// <summary>
					/// Each reason is wrapped in its own object, so the JSON is an array of objects
					/// with a single ReasonsForUpdatingIncome key, not an array of strings.
					/// </summary>
					public class UpdatingIncJson
					{
						public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
						public class ReasonsForUpdatingIncDtlsJson
						{
							public string ReasonsForUpdatingIncome { get; set; }
						}
					}
					public string UpdatedReturnDuringPeriod { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
					public class RetrntoRedCarriedFLJson
					{
						/// <summary>
						/// Only the nested UDYear object is null-guarded. This string flag is
						/// written even when null.
						/// </summary>
						public string UnabsorbedDepreciation { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public UDYearJson UDYear { get; set; }

						public class UDYearJson
						{
							/// <summary>
							/// Null-guarded at both levels: a null UDYear drops its key in the
							/// parent, and a null list drops its key inside UDYear.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
							public class UnabsorbedDepreciationYearDtlsJson
							{
								public string UnabsorbedDepreciationYear { get; set; }
								public string RevisedReturnFile { get; set; }
								/// <summary>
								/// Revised and updated return markers are each omitted when null or
								/// empty. UnabsorbedDepreciationYear itself is always written.
								/// </summary>
								public bool ShouldSerializeRevisedReturnFile() { if (string.IsNullOrEmpty(this.RevisedReturnFile)) return false; else return true; }
								public string UpdatedReturnFile { get; set; }
								public bool ShouldSerializeUpdatedReturnFile() { if (string.IsNullOrEmpty(this.UpdatedReturnFile)) return false; else return true; }
							}
						}
					}
					/// <summary>
					/// The initializer sets "2021" on every new instance, and it is also what
					/// deserialization leaves in place when the input has no AssessmentYear key.
					/// Setting it to null afterwards writes null.
					/// </summary>
					public string AssessmentYear { get; set; } = "2021";
				}

				/// <summary>
				/// Declared beside PartA_139_8AJson rather than inside it, and used as the type of
				/// its Applicable_139_8A property. ITRForm is dropped when empty. The
				/// acknowledgement number and original filing date are always written.
				/// </summary>
				public class Applicable_139_8AJson
				{
					public string ITRForm { get; set; }
					public bool ShouldSerializeITRForm() { if (string.IsNullOrEmpty(this.ITRForm)) return false; else return true; }
					public string AcknowledgementNo { get; set; }
					public string OrigRetFiledDate { get; set; }
				}
				/// <summary>
				/// The three child sections carry no null handling. An unset section is therefore
				/// written as null under default settings, not omitted.
				/// </summary>
				public class PARTA_BSJson
				{

					public FundSrcJson FundSrc { get; set; }

					public FundApplyJson FundApply { get; set; }

					public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }

					/// <summary>
					/// Holds four whole-number amounts, each written as 0 when not set.
					/// </summary>
					public class NoBooksOfAccBSJson {
						public long TotSundryDbtAmt { get; set; }
						public long TotSundryCrdAmt { get; set; }
						public long TotStkInTradAmt { get; set; }
						public long CashBalAmt { get; set; }

					}
					/// <summary>
					/// Nothing here checks that TotFundApply matches FixedAsset, Investments,
					/// CurrAssetLoanAdv and MiscAdjust. Callers must compute and assign every Tot
					/// field themselves.
					/// </summary>
					public class FundApplyJson  
					{
						public FixedAssetJson FixedAsset { get; set; }
						public InvestmentsJson Investments { get; set; }
						public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
						public MiscAdjustJson MiscAdjust { get; set; }
						public long TotFundApply { get; set; }
						public class MiscAdjustJson
						{
							public long MiscExpndr { get; set; }
							public long DefTaxAsset { get; set; }
							public long AccumultedLosses { get; set; }
							public long TotMiscAdjust { get; set; }
						}
						/// <summary>
						/// Groups current assets, loans and advances, and current liabilities with
						/// provisions. NetCurrAsset is a separately stored number that is never
						/// derived from the others here.
						/// </summary>
						public class CurrAssetLoanAdvJson 
						{
							public CurrAssetJson CurrAsset { get; set; }
							public LoanAdvJson LoanAdv { get; set; }
							public long TotCurrAssetLoanAdv { get; set; }
							public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
							public long NetCurrAsset { get; set; }
							public class CurrLiabilitiesProvJson 
							{
								public CurrLiabilitiesJson CurrLiabilities { get; set; }
								public ProvisionsJson Provisions { get; set; }
								public long TotCurrLiabilitiesProvision { get; set; }
								public class ProvisionsJson 
								{
									public long ITProvision { get; set; }
									public long ELSuperAnnGratProvision { get; set; }
									public long OthProvision { get; set; }
									public long TotProvisions { get; set; }

								}

								public class CurrLiabilitiesJson 
								{
									public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
									public long LiabForLeasedAsset { get; set; }
									public long AccrIntonLeasedAsset { get; set; }
									public long AccrIntNotDue { get; set; }
									public long IncRecvdInAdv { get; set; }
									public long OtherPayables { get; set; }
									public long TotCurrLiabilities { get; set; }

									/// <summary>
									/// Has the same three-field shape as SundryDebtorDtlsJson
									/// further down, but the two are distinct nested types and
									/// cannot be assigned to each other.
									/// </summary>
									public class SundryCreditorDtlsJson
									{
										public long OutstandindMorethanOneYr { get; set; }
										public long Others { get; set; }
										public long TotalSundryCreditors { get; set; }

									}
								}
							}
							public class LoanAdvJson
							{
								public long AdvRecoverable { get; set; }
								public long Deposits { get; set; }
								public long BalWithRevAuth { get; set; }
								public long TotLoanAdv { get; set; }
								/// <summary>
								/// The two amounts sit in a child object beside TotLoanAdv, not as
								/// extra top-level fields of LoanAdvJson.
								/// </summary>
								public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
								public class LoanAdvIncludedJson
								{
									public long PurposeOFBusOrProf { get; set; }
									public long NotForPurposeOFBusOrProf { get; set; }
								}
							}
							public class CurrAssetJson 
							{
								public InventoriesJson Inventories { get; set; }
								public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
								public CashOrBankBalJson CashOrBankBal { get; set; }
								public long OthCurrAsset { get; set; }
								public long TotCurrAsset { get; set; }

								public class CashOrBankBalJson 
								{
									public long BankBal { get; set; }
									public long CashinHand { get; set; }
									public long Others { get; set; }
									public long TotCashOrBankBal { get; set; }

								}

								public class SundryDebtorDtlsJson
								{
									public long OutstandindMorethanOneYr { get; set; }
									public long Others { get; set; }
									public long TotalSundryDebtors { get; set; }
								}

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
						public class InvestmentsJson
						{
							public LongTermInvJson LongTermInv { get; set; }
							public ShortTermInvJson ShortTermInv { get; set; }
							public long TotInvestments { get; set; }
							/// <summary>
							/// The short-term and long-term sections each declare their own
							/// EquityInstrumentsJson. The two are separate types with identical
							/// members, and one cannot be assigned where the other is expected.
							/// Only the long-term section has InvInProperty.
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
								public class EquityInstrumentsJson
								{
									public long ListedEquities { get; set; }
									public long UnListedEquities { get; set; }
									public long Total { get; set; }
								}
							}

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
								public class EquityInstrumentsJson
								{
									public long ListedEquities { get; set; }
									public long UnListedEquities { get; set; }
									public long Total { get; set; }
								}

							}
						}
						/// <summary>
						/// Depreciation and NetBlock are stored independently. No relation between
						/// GrossBlock, Depreciation and NetBlock is enforced.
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
					/// <summary>
					/// DeferredTax is a plain amount among otherwise nested groups, so it is
					/// written at this level next to the group objects and TotFundSrc.
					/// </summary>
					public class FundSrcJson
					{
						public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
						public LoanFundsJson LoanFunds { get; set; }
						public long DeferredTax { get; set; }
						public AdvancesJson Advances { get; set; }
						public long TotFundSrc { get; set; }
						public class PartnerOrMemberFundJson
						{
							public long PartnerOrMemberCap { get; set; }
							public ResrNSurpJson ResrNSurp { get; set; }
							public long TotPartnerOrMemberFund { get; set; }
							public class ResrNSurpJson
							{
								public long RevResr { get; set; }
								public long CapResr { get; set; }
								public long StatResr { get; set; }
								public long OthResr { get; set; }
								public long CreditBalOfPLAccount { get; set; }
								public long TotResrNSurp { get; set; }
							}
						}
						public class LoanFundsJson
						{
							public SecrLoanJson SecrLoan { get; set; }
							public UnsecrLoanJson UnsecrLoan { get; set; }
							public long TotLoanFund { get; set; }
							/// <summary>
							/// The secured and unsecured groups each define their own
							/// RupeeLoanJson. Only the unsecured one has FrmPersonSpcfdUs40A2b. The
							/// foreign-currency field names also differ: ForeignCurrLoan here and
							/// ForeignCurrencyLoans in UnsecrLoanJson.
							/// </summary>
							public class SecrLoanJson
							{
								public long ForeignCurrLoan { get; set; }
								public RupeeLoanJson RupeeLoan { get; set; }
								public long TotSecrLoan { get; set; }
								public class RupeeLoanJson
								{
									public long FrmBank { get; set; }
									public long FrmOthrs { get; set; }
									public long TotRupeeLoan { get; set; }
								}
							}
							public class UnsecrLoanJson
							{
								public long ForeignCurrencyLoans { get; set; }
								public RupeeLoanJson RupeeLoan { get; set; }
								public long TotUnSecrLoan { get; set; }
								public class RupeeLoanJson
								{
									public long FrmBank { get; set; }
									public long FrmPersonSpcfdUs40A2b { get; set; }
									public long FrmOthrs { get; set; }
									public long TotRupeeLoan { get; set; }
								}
							}
						}
						/// <summary>
						/// The same FrmPersonSpcfdUs40A2b key name appears again here, as a
						/// separate amount inside the Advances object.
						/// </summary>
						public class AdvancesJson
						{
							public long FrmPersonSpcfdUs40A2b { get; set; }
							public long FrmOthers { get; set; }
							public long TotalAdvances { get; set; }

						}
					}
				}
					
				/// <summary>
				/// Opening inventory, the direct costs and factory overheads all sit in
				/// OpeningInventoryJson. CostOfGoodsPrdcd is stored on the outer class, not
				/// computed from the two child objects.
				/// </summary>
				public class ManufacturingAccountJson
				{
					public OpeningInventoryJson OpeningInventory { get; set; }

					public ClosingStockJson ClosingStock { get; set; }
					public long CostOfGoodsPrdcd { get; set; }
					public class ClosingStockJson
					{
						public long ClsngStckRawMaterial { get; set; }
						public long ClsngStckWrkInPrgrs { get; set; }
						public long ClsngStckTotal { get; set; }
					}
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

				public partial class TradingAccountJson
				{
					public long SaleOfGoods { get; set; }
					public long SaleOfServices { get; set; }
					/// <summary>
					/// An unset revenue list leaves the key out instead of writing null. An empty
					/// list is not null, so it is still written, as [].
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
					public long OperatingRevenueTotal { get; set; }
					public long SalesGrossReceiptsTotal { get; set; }
					public long GrossRcptFromProfession { get; set; }
					/// <summary>
					/// This ExciseCustomsVAT key holds a different type from the ExciseCustomsVAT
					/// inside DutyTaxPay below. The two share a JSON key name but live in different
					/// parent objects.
					/// </summary>
					public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
					public long TotRevenueFrmOperations { get; set; }
					public long ClsngStckOfFinishedStcks { get; set; }
					/// <summary>
					/// Key names such as TardingAccTotCred are the literal JSON keys. Changing the
					/// spelling changes the serialized output.
					/// </summary>
					public long TardingAccTotCred { get; set; }
					public long OpngStckOfFinishedStcks { get; set; }
					public long Purchases { get; set; }
					public long DirectExpenses { get; set; }
					public long CarriageInward { get; set; }
					public long PowerAndFuel { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
					public long DirectExpensesTotal { get; set; }
					/// <summary>
					/// Unlike the two lists in this class, the DutyTaxPay object has no null
					/// handling and is written as null when unset.
					/// </summary>
					public DutyTaxPayJson DutyTaxPay { get; set; }
					public long GoodsCostPrdcdFrmMA { get; set; }
					public long GrossProfitFrmBusProf { get; set; }
					public class DutyTaxPayJson
					{
						public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
					}
					/// <summary>
					/// Each extra direct expense pairs a free-text nature with a whole-number
					/// amount. Neither field is conditional, so both are written for every entry.
					/// </summary>
					public class OtherDirectExpensesJson
					{
						public string NatureOfDirectExpense { get; set; }
						public long Amount { get; set; }
					}
					public partial class ExciseCustomsVATPayableJson
					{
						/// <summary>
						/// The four duty amounts are always written, with 0 for any that were not
						/// set.
						/// </summary>
						public long CustomDuty { get; set; }
						public long CounterVailDuty { get; set; }
						public long SplAddDuty { get; set; }
						public long UnionExciseDuty { get; set; }
					}
				}
			}
		}
	}
}
