/*
 * Declares nested data classes under ITR2U_25MainJson.ITRJson that hold return figures as long
 * amounts and string codes, for Newtonsoft.Json to turn into JSON text and read back from it. The
 * classes hold no logic, and nothing here adds up or checks a total such as TotalTI or
 * TotalTaxesPaid; each holds whatever the caller sets. The serializer controls the output in two
 * ways: NullValueHandling.Ignore drops a nested object, list or string while it is null, and
 * ShouldSerialize methods drop a property when their test fails. Callers shape the JSON by leaving
 * members null, empty or zero.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using System.Xml.Schema;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;


namespace BriteRex.API21
{
	public partial class ITR2U_25MainJson
	{

		public partial class ITRJson
		{
			public partial class ScheduleALJson
			{
				public partial class MovableAssetJson
				{
					/// <summary>
					/// Like the other long values here, this has no attribute or ShouldSerialize
					/// method, so under default serializer settings an unset value is written as 0
					/// and not left out.
					/// </summary>
					public long JewelleryBullionEtc { get; set; }

					public long ArchCollDrawPaintSulpArt { get; set; }

					public long VehiclYachtsBoatsAircrafts { get; set; }
				}
			}
			/// <summary>
			/// Scalar figures default to 0, while CapGain and IncFromOS stay null until assigned
			/// and are then left out of the JSON. A consumer reading back output without them gets
			/// null, not a zeroed object.
			/// </summary>
			public class PartB_TIJson
			{
				public long Salaries { get; set; }
				public long IncomeFromHP { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CapGainJson CapGain { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncFromOSJson IncFromOS { get; set; }
				public long TotalTI { get; set; }

				public long CurrentYearLoss { get; set; }
				public long BalanceAfterSetoffLosses { get; set; }
				public long BroughtFwdLossesSetoff { get; set; }
				public long GrossTotalIncome { get; set; }
				public long IncChargeTaxSplRate111A112 { get; set; }
				public long DeductionsUnderScheduleVIA { get; set; }
				public long TotalIncome { get; set; }
				public long IncChargeableTaxSplRates { get; set; }
				public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
				public long AggregateIncome { get; set; }

				public long LossesOfCurrentYearCarriedFwd { get; set; }
				public long DeemedIncomeUs115JC { get; set; }

				/// <summary>
				/// ShortTerm and LongTerm may each be absent. ShortTermLongTermTotal and
				/// TotalCapGains are separate stored fields, so filling in a breakdown does not
				/// update them.
				/// </summary>
				public class CapGainJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public ShortTermJson ShortTerm { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public LongTermJson LongTerm { get; set; }
					public long ShortTermLongTermTotal { get; set; }
					public long CapGains30Per115BBH { get; set; }
					public long TotalCapGains { get; set; }

					public class ShortTermJson
					{
						public long ShortTerm15Per { get; set; }
						public long ShortTerm20Per { get; set; }
						public long ShortTerm30Per { get; set; }
						public long ShortTermAppRate { get; set; }
						public long ShortTermSplRateDTAA { get; set; }
						public long TotalShortTerm { get; set; }
					}
					public class LongTermJson
					{
						public long LongTerm10Per { get; set; }
						public long LongTerm12_5Per { get; set; }
						public long LongTerm20Per { get; set; }
						public long LongTermSplRateDTAA { get; set; }
						public long TotalLongTerm { get; set; }
					}
				}

				public class IncFromOSJson
				{
					public long OtherSrcThanOwnRaceHorse { get; set; }
					public long IncChargblSplRate { get; set; }
					public long FromOwnRaceHorse { get; set; }
					public long TotIncFromOS { get; set; }
				}
			}
			/// <summary>
			/// AssetOutIndiaFlag is the only string at this level. Because it is marked Ignore, it
			/// disappears when null but is still written when set to an empty string.
			/// </summary>
			public class PartB_TTIJson
			{
				public long TaxPayDeemedTotIncUs115JC { get; set; }
				public long Surcharge { get; set; }
				public long HealthEduCess { get; set; }
				public long TotalTaxPayablDeemedTotInc { get; set; }


				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TaxPaidJson TaxPaid { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public RefundJson Refund { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public string AssetOutIndiaFlag { get; set; }


				/// <summary>
				/// The before-marginal and final surcharge figures are all plain stored values. No
				/// property here derives TotalSurcharge, GrossTaxLiability or NetTaxLiability from
				/// the others, so the caller must keep them consistent.
				/// </summary>
				public class ComputationOfTaxLiabilityJson
				{

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
					public long Rebate87A { get; set; }
					public long TaxPayableOnRebate { get; set; }
					public long Surcharge25ofSI { get; set; }
					public long SurchargeOnAboveCrore { get; set; }
					public long Surcharge25ofSIBeforeMarginal { get; set; }
					public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
					public long TotalSurcharge { get; set; }
					public long EducationCess { get; set; }
					public long GrossTaxLiability { get; set; }
					public long GrossTaxPayable { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public GrossTaxPayJson GrossTaxPay { get; set; }
					public long CreditUS115JD { get; set; }
					public long TaxPayAfterCreditUs115JD { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxReliefJson TaxRelief { get; set; }
					public long NetTaxLiability { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IntrstPayJson IntrstPay { get; set; }
					public long AggregateTaxInterestLiability { get; set; }

					public class TaxPayableOnTIJson
					{
						public long TaxAtNormalRatesOnAggrInc { get; set; }
						public long TaxAtSpecialRates { get; set; }
						public long RebateOnAgriInc { get; set; }
						public long TaxPayableOnTotInc { get; set; }
					}
					public class GrossTaxPayJson
					{
						public long TaxInc17 { get; set; }
						public long TaxDeferred17 { get; set; }
						public long TaxDeferredPayableCY { get; set; }
					}
					public class TaxReliefJson
					{
						public long Section89 { get; set; }
						public long Section90 { get; set; }
						public long Section91 { get; set; }
						public long TotTaxRelief { get; set; }
					}
					public class IntrstPayJson
					{
						public long IntrstPayUs234A { get; set; }
						public long IntrstPayUs234B { get; set; }
						public long IntrstPayUs234C { get; set; }
						public long LateFilingFee234F { get; set; }
						public long TotalIntrstPay { get; set; }
					}
				}
				/// <summary>
				/// BalTaxPayable is a plain long, so it is written even when TaxesPaid is null and
				/// omitted. The JSON can therefore carry a balance without its breakdown.
				/// </summary>
				public class TaxPaidJson
				{

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxesPaidJson TaxesPaid { get; set; }
					public long BalTaxPayable { get; set; }

					public class TaxesPaidJson
					{
						public long AdvanceTax { get; set; }
						public long TDS { get; set; }
						public long TCS { get; set; }
						public long SelfAssessmentTax { get; set; }
						public long TotalTaxesPaid { get; set; }
					}
				}
				public class RefundJson
				{
					public long RefundDue { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public BankAccountDtlsJson BankAccountDtls { get; set; }

					/// <summary>
					/// Both lists are dropped only while null. An assigned but empty list is still
					/// written, as [], because NullValueHandling does not look at list contents.
					/// </summary>
					public class BankAccountDtlsJson
					{
						public string BankDtlsFlag { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
					}
					public class BankDetailTypeJson
					{
						public string IFSCCode { get; set; }
						public string BankName { get; set; }
						public string BankAccountNo { get; set; }
						public string AccountType { get; set; }
						public string UseForRefund { get; set; }
					}
					public class ForeignBankDtlsJson
					{
						public string SWIFTCode { get; set; }
						public string BankName { get; set; }
						public string IBAN { get; set; }
						public string CountryCode { get; set; }
					}
				}
			}
			/// <summary>
			/// A null TaxPayment list is left out, but TotalTaxPayments is written regardless and
			/// is not summed from the Amt of each entry.
			/// </summary>
			public class ScheduleITJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TaxPaymentJson> TaxPayment { get; set; }
				public long TotalTaxPayments { get; set; }
				public class TaxPaymentJson
				{
					public string PaymentType { get; set; }
					/// <summary>
					/// Json.NET looks for a public method named ShouldSerialize plus the property
					/// name and calls it before writing that property. Here a null or empty
					/// PaymentType returns false, so the key is left out. A single space is still
					/// written, because IsNullOrEmpty does not treat whitespace as empty.
					/// </summary>
					public Boolean ShouldSerializePaymentType()
					{
						if (string.IsNullOrEmpty(this.PaymentType))
							return false;
						return true;

					}
					public string BSRCode { get; set; }
					/// <summary>
					/// Held as text. Nothing in this class parses or checks its format, so any
					/// string the caller sets is written as is.
					/// </summary>
					public string DateDep { get; set; }
					public long SrlNoOfChaln { get; set; }
					public long Amt { get; set; }
				}
			}
			public class ScheduleTDS1Json
			{
				/// <summary>
				/// Entries carry their own IncChrgSal and TotalTDSSal. TotalTDSonSalaries is stored
				/// separately and is not computed from the list.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDSonSalaryJson> TDSonSalary { get; set; }
				public long TotalTDSonSalaries { get; set; }
				public class TDSonSalaryJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
					public long IncChrgSal { get; set; }
					public long TotalTDSSal { get; set; }
					public class EmployerOrDeductorOrCollectDetlJson
					{
						public string TAN { get; set; }
						public string EmployerOrDeductorOrCollecterName { get; set; }
					}
				}
			}
			public class ScheduleTDS2Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
				public long TotalTDSonOthThanSals { get; set; }
				public class TDSOthThanSalaryDtlsJson
				{
					public string TDSCreditName { get; set; }

					public string PANofOtherPerson { get; set; }
					/// <summary>
					/// This uses the same null-or-empty test as the other string checks.
					/// TDSCreditName and TANOfDeductor have no such method, so whether their nulls
					/// are written depends on the serializer's own null setting.
					/// </summary>
					public Boolean ShouldSerializePANofOtherPerson()
					{
						if (!string.IsNullOrEmpty(this.PANofOtherPerson))
							return true;
						return false;
					}
					public string AadhaarOfOtherPerson { get; set; }
					public Boolean ShouldSerializeAadhaarOfOtherPerson()
					{
						if (!string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
							return true;
						return false;
					}

					public string TANOfDeductor { get; set; }
					public string TDSSection { get; set; }
					public Int32 DeductedYr { get; set; }
					/// <summary>
					/// Only a strictly positive year is written. Both 0, the default for an unset
					/// Int32, and a negative value such as -1 are left out.
					/// </summary>
					public Boolean ShouldSerializeDeductedYr()
					{
						if (this.DeductedYr > 0)
							return true;
						return false;
					}
					/// <summary>
					/// In this class BroughtFwdTDSAmt and GrossAmount have no ShouldSerialize
					/// method, so a zero is still written. The TDS3 entry below drops zeros for
					/// both.
					/// </summary>
					public long BroughtFwdTDSAmt { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
					public long GrossAmount { get; set; }

					public string HeadOfIncome { get; set; }
					public Boolean ShouldSerializeHeadOfIncome()
					{
						if (!string.IsNullOrEmpty(this.HeadOfIncome))
							return true;
						return false;
					}
					public long AmtCarriedFwd { get; set; }
				}
			}
			public class ScheduleTDS3Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
				public long TotalTDS3OnOthThanSal { get; set; }
				/// <summary>
				/// Mirrors the TDS2 entry but replaces TANOfDeductor with buyer or tenant
				/// identifiers. It also adds conditional output for BroughtFwdTDSAmt and
				/// GrossAmount.
				/// </summary>
				public class TDS3onOthThanSalDtlsJson
				{
					public string TDSCreditName { get; set; }

					public string PANofOtherPerson { get; set; }
					public Boolean ShouldSerializePANofOtherPerson()
					{
						if (!string.IsNullOrEmpty(this.PANofOtherPerson))
							return true;
						return false;
					}
					public string AadhaarOfOtherPerson { get; set; }
					public Boolean ShouldSerializeAadhaarOfOtherPerson()
					{
						if (!string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
							return true;
						return false;
					}

					/// <summary>
					/// PANOfBuyerTenant has no ShouldSerialize method, unlike the Aadhaar field
					/// after it. An empty string here is therefore still written.
					/// </summary>
					public string PANOfBuyerTenant { get; set; }
					public string AadhaarOfBuyerTenant { get; set; }
					public Boolean ShouldSerializeAadhaarOfBuyerTenant()
					{
						if (!string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
							return true;
						return false;
					}
					public string TDSSection { get; set; }
					public Int32 DeductedYr { get; set; }
					public Boolean ShouldSerializeDeductedYr()
					{
						if (this.DeductedYr > 0)
							return true;
						return false;
					}
					public long BroughtFwdTDSAmt { get; set; }
					/// <summary>
					/// This test uses != 0, not &gt; 0. A negative amount such as -500 is written
					/// and only exactly zero is dropped. Compare DeductedYr, where -1 is dropped.
					/// </summary>
					public Boolean ShouldSerializeBroughtFwdTDSAmt()
					{
						if (this.BroughtFwdTDSAmt != 0)
							return true;
						return false;
					}

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
					public long GrossAmount { get; set; }
					/// <summary>
					/// As with BroughtFwdTDSAmt, only a GrossAmount of exactly 0 is left out.
					/// AmtCarriedFwd below has no check, so its zero is written.
					/// </summary>
					public Boolean ShouldSerializeGrossAmount()
					{
						if (this.GrossAmount != 0)
							return true;
						return false;
					}

					public string HeadOfIncome { get; set; }
					public Boolean ShouldSerializeHeadOfIncome()
					{
						if (!string.IsNullOrEmpty(this.HeadOfIncome))
							return true;
						return false;
					}

					public long AmtCarriedFwd { get; set; }
				}
			}
			public class ScheduleTCSJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TCSJson> TCS { get; set; }
				public long TotalSchTCS { get; set; }
				public class TCSJson
				{
					public string TCSCreditOwner { get; set; }
					public string PANOfSpouseOrOthrPrsn { get; set; }
					public Boolean ShouldSerializePANOfSpouseOrOthrPrsn()
					{
						if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
							return true;
						return false;
					}

					/// <summary>
					/// The attribute drops this TAN only while it is null, so an empty string is
					/// still written. Fields guarded by a ShouldSerialize method drop both null and
					/// empty.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string EmployerOrDeductorOrCollectTAN { get; set; }
					public Int32 DeductedYr { get; set; }
					public Boolean ShouldSerializeDeductedYr()
					{
						if (this.DeductedYr > 0)
							return true;
						return false;
					}
					public long BroughtFwdTDSAmt { get; set; }
					/// <summary>
					/// These two nested objects carry no Ignore attribute, unlike most nested
					/// objects in this code. A null here follows the serializer's null setting
					/// instead of being dropped.
					/// </summary>
					public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
					public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
					public long AmtCarriedFwd { get; set; }
					public class TCSCurrFYDtlsJson
					{
						public long TCSAmtCollOwnHand { get; set; }
						public long TCSAmtCollSpouseOrOthrHand { get; set; }
					}
					public class TCSClaimedThisYearDtlsJson
					{
						public long TCSAmtCollOwnHand { get; set; }
						public long TCSAmtCollSpouseOrOthrHand { get; set; }
						public string PANOfSpouseOrOthrPrsn { get; set; }
						/// <summary>
						/// Json.NET matches ShouldSerialize methods class by class, so the
						/// same-named method on TCSJson does not cover this nested property. This
						/// copy is what suppresses it here.
						/// </summary>
						public Boolean ShouldSerializePANOfSpouseOrOthrPrsn()
						{
							if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
								return true;
							return false;
						}
					}
				}

			}
			/// <summary>
			/// HeadOfInc has no Ignore attribute, while ScheduleIT1 and ScheduleIT2 do. Those two
			/// schedules share TaxPaymentsJson as their list element type, so changing that class
			/// changes both.
			/// </summary>
			public class PartB_ATIJson
			{

				public HeadOfIncJson HeadOfInc { get; set; }
				public long LatestTotInc { get; set; }
				public long UpdatedTotInc { get; set; }

				public long AmtPayable { get; set; }
				public long AmtRefundable { get; set; }
				public long LastAmtPayable { get; set; }
				public long Refund { get; set; }
				public long TotRefund { get; set; }
				public long FeeIncUS234F { get; set; }

				public long RegAssessementTAX { get; set; }
				public long AggrLiabilityRefund { get; set; }
				public long AggrLiabilityNoRefund { get; set; }

				public long AddtnlIncTax { get; set; }
				public long NetPayable { get; set; }
				public long TaxUS140B { get; set; }
				public long TaxDue10_11 { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ScheduleIT1Json ScheduleIT1 { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ScheduleIT2Json ScheduleIT2 { get; set; }

				public long ReleifUS89 { get; set; }




				/// <summary>
				/// Each schedule wraps its list in one more object, so the JSON nests as
				/// ScheduleIT1, then TaxPayment1, then TaxPayments. Total is stored alongside and
				/// is not summed from each Amt.
				/// </summary>
				public class ScheduleIT1Json
				{
					public TaxPayment1Json TaxPayment1 { get; set; }

					public long Total { get; set; }

					public class TaxPayment1Json
					{
						/// <summary>
						/// This list has no Ignore attribute, unlike the other lists in this code,
						/// so a null here follows the serializer's null setting.
						/// </summary>
						public List<TaxPaymentsJson> TaxPayments { get; set; }
					}
				}

				public class ScheduleIT2Json
				{
					public TaxPayment2Json TaxPayment2 { get; set; }

					public long Total { get; set; }

					public class TaxPayment2Json
					{
						public List<TaxPaymentsJson> TaxPayments { get; set; }
					}
				}

				/// <summary>
				/// A sibling of ScheduleITJson.TaxPaymentJson with an added slno. It has no
				/// ShouldSerialize methods, so every field is written, zeros and nulls depending on
				/// settings included.
				/// </summary>
				public class TaxPaymentsJson
				{
					public long slno { get; set; }
					public string BSRCode { get; set; }
					public string DateDep { get; set; }
					public long SrlNoOfChaln { get; set; }
					public long Amt { get; set; }
				}

				public class HeadOfIncJson
				{
					public long Salaries { get; set; }
					public long IncomeFromHP { get; set; }
					public long IncomeFromBP { get; set; }
					public long IncomeFromCG { get; set; }
					public long IncomeFromOS { get; set; }
					public long Total { get; set; }
				}
			}
			/// <summary>
			/// Declaration may be omitted when null. Capacity, Date and Place are plain strings
			/// with no checks, so Date is written as whatever text the caller sets.
			/// </summary>
			public class VerificationJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeclarationJson Declaration { get; set; }

				public string Capacity { get; set; }
				public string Date { get; set; }
				public string Place { get; set; }

				public class DeclarationJson
				{
					public string AssesseeVerName { get; set; }
					public string FatherName { get; set; }
					public string AssesseeVerPAN { get; set; }
				}
			}
			public class TaxReturnPreparerJson
			{
				public string IdentificationNoOfTRP { get; set; }
				public string NameOfTRP { get; set; }
				public long ReImbFrmGov { get; set; }

			}

			/// <summary>
			/// Both EquityOrUnitSec94 types below reuse this class. Its TotalImproveCost check
			/// therefore applies wherever either of them is serialized.
			/// </summary>
			public class DeductSec48Json
			{
				public long AquisitCost { get; set; }
				public long ImproveCost { get; set; }

				public long TotalImproveCost { get; set; }
				/// <summary>
				/// Returns false for exactly 0, so an unset cost is left out. Any nonzero value,
				/// negative included, is written.
				/// </summary>
				public Boolean ShouldSerializeTotalImproveCost()
				{
					if (this.TotalImproveCost == 0)
						return false;
					return true;

				}
				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}
			/// <summary>
			/// This class has no conditional members, so every field is written, zeros included,
			/// even where DeductSec48Json would drop TotalImproveCost.
			/// </summary>
			public class DeductSec48_1121_BEJson
			{
				public long AquisitCostIndexed { get; set; }
				public long AquisitCost { get; set; }
				public long ImproveCostIndexed { get; set; }
				public long ImproveCost { get; set; }
				public long ExpOnTrans { get; set; }
				public long TotalDedn { get; set; }
				public long TotalDednForExcess { get; set; }
			}
			public class TrnsfImmblPrprtyJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

				/// <summary>
				/// PercentageShare is the only double in these classes, so a fractional share such
				/// as 33.5 is kept. Amount and PinCode are longs and hold whole numbers only.
				/// </summary>
				public class TrnsfImmblPrprtyDtlsJson
				{
					public string NameOfBuyer { get; set; }

					public string PANofBuyer { get; set; }
					public Boolean ShouldSerializePANofBuyer()
					{
						if (!string.IsNullOrEmpty(this.PANofBuyer))
							return true;
						return false;
					}
					/// <summary>
					/// With default naming, the JSON key is the property name spelled exactly as
					/// declared, so renaming this property changes the output key.
					/// </summary>
					public string AaadhaarOfBuyer { get; set; }
					public Boolean ShouldSerializeAaadhaarOfBuyer()
					{
						if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer))
							return true;
						return false;
					}
					public double PercentageShare { get; set; }
					public long Amount { get; set; }

					public string AddressOfProperty { get; set; }
					public string StateCode { get; set; }
					public string CountryCode { get; set; }
					public long PinCode { get; set; }


				}
			}

			/// <summary>
			/// FullConsideration sits beside the four parts it might summarise, but nothing here
			/// derives it from them, and BalanceCG is not computed from FullConsideration and
			/// DeductSec48 either.
			/// </summary>
			public class EquityOrUnitSec94TypeJson
			{
				public long FullValueConsdRecvUnqshr { get; set; }
				public long FairMrktValueUnqshr { get; set; }
				public long FullValueConsdSec50CA { get; set; }
				public long FullValueConsdOthUnqshr { get; set; }
				public long FullConsideration { get; set; }


				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductSec48Json DeductSec48 { get; set; }
				public long BalanceCG { get; set; }
				public long LossSec94of7Or94of8 { get; set; }
				public long CapgainonAssets { get; set; }
			}
			/// <summary>
			/// Of the consideration fields, this variant keeps only FullConsideration. It shares
			/// the same DeductSec48Json deduction block and the same trailing result fields as the
			/// type above.
			/// </summary>
			public class EquityOrUnitSec94TypeMFonSTTJson
			{
				public long FullConsideration { get; set; }


				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductSec48Json DeductSec48 { get; set; }
				public long BalanceCG { get; set; }
				public long LossSec94of7Or94of8 { get; set; }
				public long CapgainonAssets { get; set; }
			}
		}

	}
}
