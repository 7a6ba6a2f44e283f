/*
 * Nested classes under ITR3U_24MainJson.ITRJSon form a tree of plain property bags that Json.NET
 * turns into the return's JSON and back, with each nested class's properties becoming one object
 * level. None of the classes holds shared state or computes anything, so totals and derived
 * figures are written exactly as a caller sets them. The only logic is deciding which keys are
 * left out. `[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]` drops a property when
 * it is null. The `ShouldSerializeX` methods, which Json.NET finds by name, drop a property on an
 * empty string or a zero, depending on the check.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class PartB_TIJson
            {
                /// <summary>
                /// Every member is a `long`, which defaults to 0 and has no omission rule, so all
                /// four keys are written even when never assigned; `TotIncFromOS` is not summed
                /// here, so the caller must keep it consistent with the other three.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }
                /// <summary>
                /// `TotDeductUndSchVIA` is a stored value, not a computed one; setting the two
                /// parts without it writes 0 for the total.
                /// </summary>
                public class DeductionsUndSchVIADtlJson
                {
                    public long PartBchapterVIA { get; set; }
					public long PartCchapterVIA { get; set; }
					public long TotDeductUndSchVIA { get; set; }
				}
            }
			public class PartB_TTIJson
			{
				public class ComputationOfTaxLiabilityJson
				{
					/// <summary>
					/// This property has no `NullValueHandling` attribute, so when it is null the
					/// output follows the serializer's own settings, unlike `GrossTaxPay` and
					/// `TaxRelief`, which are always dropped when null.
					/// </summary>
					public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
					public class TaxPayableOnDeemedTIJson
					{
						public long TaxDeemedTISec115JC { get; set; }
						public long SurchargeOnAboveCrore { get; set; }
						public long EducationCess { get; set; }
						public long TotalTax { get; set; }
					}
					public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long RebateOnAgriInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
						public long Rebate87A { get; set; }
						public long TaxPayableOnRebate { get; set; }
						public long Surcharge25ofSI { get; set; }
						public long Surcharge25ofSIBeforeMarginal { get; set; }
						public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
						public long SurchargeOnAboveCrore { get; set; }
						/// <summary>
						/// `TotalSurcharge` and the before-marginal surcharge figures are
						/// independent fields; nothing here links them, so each must be filled in
						/// by the caller.
						/// </summary>
						public long TotalSurcharge { get; set; }
						public long EducationCess { get; set; }
						public long GrossTaxLiability { get; set; }
					}
					public long GrossTaxPayable { get; set; }
					/// <summary>
					/// When `GrossTaxPay` is null the whole key is left out. An instance whose
					/// three values are all 0 is still written as an object holding three zeros.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public GrossTaxPayJSon GrossTaxPay { get; set; }
                    public class GrossTaxPayJSon
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
						public long TaxDeferredPayableCY { get; set; }
					}
					public long CreditUS115JD { get; set; }
					public long TaxPayAfterCreditUs115JD { get; set; }
					/// <summary>
					/// `TaxRelief` follows the same rule as `GrossTaxPay`: a null is omitted, while
					/// an empty instance writes `Section89`, `Section90`, `Section91` and
					/// `TotTaxRelief` as 0.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxReliefJson TaxRelief { get; set; }
					public class TaxReliefJson
					{
						public long Section89 { get; set; }
						public long Section90 { get; set; }
						public long Section91 { get; set; }
						public long TotTaxRelief { get; set; }
					}
					public long NetTaxLiability { get; set; }
					/// <summary>
					/// `IntrstPay` carries no null rule, so a null value is handled by the
					/// serializer's settings; `TotalIntrstPay` is not derived from the four
					/// amounts.
					/// </summary>
					public IntrstPayJson IntrstPay { get; set; }
					public class IntrstPayJson
					{
						public long IntrstPayUs234A { get; set; }
						public long IntrstPayUs234B { get; set; }
						public long IntrstPayUs234C { get; set; }
						public long LateFilingFee234F { get; set; }
						public long TotalIntrstPay { get; set; }
					}
					public long AggregateTaxInterestLiability { get; set; }
				}
				/// <summary>
				/// Because the JSON key comes from the property name, renaming this or any other
				/// property here changes the output key; no `JsonProperty` name mapping is used in
				/// these classes.
				/// </summary>
				public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
				public class TaxPaidJson
				{
					public class TaxesPaidJson
					{
						public long AdvanceTax { get; set; }
						public long TDS { get; set; }
						public long TCS { get; set; }
						public long SelfAssessmentTax { get; set; }
						public long TotalTaxesPaid { get; set; }
					}
					public TaxesPaidJson TaxesPaid { get; set; }
					public long BalTaxPayable { get; set; }
				}
				public TaxPaidJson TaxPaid { get; set; }
                public class RefundJSon
                {
                    public long RefundDue { get; set; }
                    /// <summary>
                    /// When `BankAccountDtls` is null it is omitted, but `RefundDue` is a `long`
                    /// and is always written, 0 included.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// This list has no null rule, so a null list follows the serializer's
                        /// settings; an empty list is written as `[]`.
                        /// </summary>
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        public class BankDetailTypeJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// Json.NET calls this by naming convention before writing
                            /// `BankAccountNo`. It returns false for both null and "", so an empty
                            /// account number leaves the key out, whereas
                            /// `NullValueHandling.Ignore` alone would still write "".
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo()
                            {
                                if (String.IsNullOrEmpty(BankAccountNo))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// `AccountType` is dropped only when null; an empty string is still
                            /// written as "", unlike `BankAccountNo` above.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }
                        }
                        /// <summary>
                        /// A null `ForeignBankDetails` is dropped, but an empty list still appears
                        /// as `[]`; to omit it the caller must leave it null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                        public class ForeignBankDetailsJson
                        {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }
                    }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// `AssetOutIndiaFlag` has no omission rule, so a null value is governed by the
                /// serializer's settings.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }
            }
			public class PartB_ATIJson
			{
				public HeadOfIncJson HeadOfInc { get; set; }
				/// <summary>
				/// `Total` is not computed from the five heads; the caller supplies it.
				/// </summary>
				public class HeadOfIncJson
				{
					public long Salaries { get; set; }
					public long IncomeFromHP { get; set; }
					public long IncomeFromBP { get; set; }
					public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
					public long Total { get; set; }
				}
				/// <summary>
				/// Every `long` in this block is written unconditionally, so unset values appear as
				/// 0 in the output.
				/// </summary>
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
				/// <summary>
				/// `ScheduleIT1` is omitted when null; `ScheduleIT2` below has the same rule.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ScheduleIT1Json ScheduleIT1 { get; set; }
				public class ScheduleIT1Json
				{
					public TaxPayment1Json TaxPayment1 { get; set; }
					public class TaxPayment1Json
					{
						public List<TaxPaymentsJson> TaxPayments { get; set; }
					}
					public long Total { get; set; }
				}
				/// <summary>
				/// `TaxPaymentsJson` is declared at this level and is the element type of both
				/// `TaxPayment1Json.TaxPayments` and `TaxPayment2Json.TaxPayments`, so changing it
				/// alters both schedules.
				/// </summary>
				public class TaxPaymentsJson
				{
					public long slno { get; set; }
					public string BSRCode { get; set; }
					/// <summary>
					/// Dates are kept as strings, and no format is checked or converted here.
					/// </summary>
					public string DateDep { get; set; }
					public long SrlNoOfChaln { get; set; }
					public long Amt { get; set; }
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ScheduleIT2Json ScheduleIT2 { get; set; }
				public class ScheduleIT2Json
				{
					public TaxPayment2Json TaxPayment2 { get; set; }
					public class TaxPayment2Json
					{
						public List<TaxPaymentsJson> TaxPayments { get; set; }
					}
					public long Total { get; set; }
				}
				public long ReleifUS89 { get; set; }
			}
			public class ScheduleITJson
			{
				/// <summary>
				/// A null `TaxPayment` list is omitted; `TotalTaxPayments` is written regardless
				/// and is not summed from the list.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TaxPaymentJson> TaxPayment { get; set; }
				public class TaxPaymentJson
				{
					public string BSRCode { get; set; }
					public string DateDep { get; set; }
					public long SrlNoOfChaln { get; set; }
					public long Amt { get; set; }
					public string PaymentType { get; set; }
					/// <summary>
					/// Leaves `PaymentType` out for null or "", so a payment with `PaymentType =
					/// ""` has no `PaymentType` key at all.
					/// </summary>
					public bool ShouldSerializePaymentType()
					{
						if (String.IsNullOrEmpty(PaymentType))
							return false;
						else
							return true;
					}
				}
				public long TotalTaxPayments { get; set; }
			}
			public class ScheduleTDS1Json
			{
				/// <summary>
				/// A null `TDSonSalary` list is omitted, while `TotalTDSonSalaries` is always
				/// written.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDSonSalaryJson> TDSonSalary { get; set; }
				public class TDSonSalaryJson
				{
					public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
					public class EmployerOrDeductorOrCollectDetlJson
					{
						public string TAN { get; set; }
						public string EmployerOrDeductorOrCollecterName { get; set; }
					}
					public long IncChrgSal { get; set; }
					public long TotalTDSSal { get; set; }
				}
				public long TotalTDSonSalaries { get; set; }
			}
			public class ScheduleTDS2Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
				public class TDSOthThanSalaryDtlsJson
				{
					public string TDSCreditName { get; set; }
					public string PANofOtherPerson { get; set; }
					/// <summary>
					/// Drops `PANofOtherPerson` when null or empty, so a row with no other person
					/// carries no PAN key.
					/// </summary>
					public bool ShouldSerializePANofOtherPerson()
					{
						if (String.IsNullOrEmpty(PANofOtherPerson))
							return false;
						else
							return true;
					}
					/// <summary>
					/// Here the Aadhaar is a `long`, and 0 means absent. For example, leaving it
					/// unset gives 0, and `ShouldSerializeAadhaarOfOtherPerson` then omits the key;
					/// the `TDS3` rows hold the same key as a string.
					/// </summary>
					public long AadhaarOfOtherPerson { get; set; }
					public bool ShouldSerializeAadhaarOfOtherPerson()
					{
						if (AadhaarOfOtherPerson != 0)
							return true;
						else
							return false;
					}
					public string TANOfDeductor { get; set; }
					public long DeductedYr { get; set; }
					/// <summary>
					/// The test is `!= 0`, so 0 is omitted but a negative year would still be
					/// written.
					/// </summary>
					public bool ShouldSerializeDeductedYr()
					{
						if (DeductedYr != 0)
							return true;
						else
							return false;
					}
					/// <summary>
					/// `BroughtFwdTDSAmt` has no `ShouldSerialize` method in this class, so 0 is
					/// written; the `TDS3` rows omit it at 0.
					/// </summary>
					public long BroughtFwdTDSAmt { get; set; }
					public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
					public long GrossAmount { get; set; }
					/// <summary>
					/// `GrossAmount` of 0 is omitted. For example, 0 produces no key and 1500
					/// writes `"GrossAmount":1500`.
					/// </summary>
					public bool ShouldSerializeGrossAmount()
					{
						if (GrossAmount != 0)
							return true;
						else
							return false;
					}
					public string HeadOfIncome { get; set; }
					/// <summary>
					/// `HeadOfIncome` is dropped when null or "".
					/// </summary>
					public bool ShouldSerializeHeadOfIncome()
					{
						if (String.IsNullOrEmpty(HeadOfIncome))
							return false;
						else
							return true;
					}
					/// <summary>
					/// `AmtCarriedFwd` has no rule and is written as 0 when unset.
					/// </summary>
					public long AmtCarriedFwd { get; set; }
				}
				public long TotalTDSonOthThanSals { get; set; }
			}
			public class ScheduleTDS3Json
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
				/// <summary>
				/// These rows mirror `TDSOthThanSalaryDtlsJson` but add buyer or tenant fields,
				/// hold Aadhaar numbers as strings, and also omit `BroughtFwdTDSAmt` when it is 0.
				/// </summary>
				public class TDS3onOthThanSalDtlsJson
				{
					public string TDSCreditName { get; set; }
					public string PANofOtherPerson { get; set; }
					public bool ShouldSerializePANofOtherPerson()
					{
						if (String.IsNullOrEmpty(PANofOtherPerson))
							return false;
						else
							return true;
					}
					public string AadhaarOfOtherPerson {get;set;}
					/// <summary>
					/// Because the Aadhaar is a string here, the test is null-or-empty rather than
					/// 0; "0" would still be written.
					/// </summary>
					public bool ShouldSerializeAadhaarOfOtherPerson()
					{
						if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
							return false;
						else
							return true;
					}
					/// <summary>
					/// `PANOfBuyerTenant` has no omission method, so a null follows the
					/// serializer's settings, while `AadhaarOfBuyerTenant` is dropped when null or
					/// "".
					/// </summary>
					public string PANOfBuyerTenant { get; set; }
					public string AadhaarOfBuyerTenant { get; set; }
					public bool ShouldSerializeAadhaarOfBuyerTenant()
					{
						if (String.IsNullOrEmpty(AadhaarOfBuyerTenant))
							return false;
						else
							return true;
					}
					public long DeductedYr { get; set; }
					public bool ShouldSerializeDeductedYr()
					{
						if (DeductedYr != 0)
							return true;
						else
							return false;
					}
					public long BroughtFwdTDSAmt { get; set; }
					/// <summary>
					/// `BroughtFwdTDSAmt` of 0 is left out here. For example, 0 produces no key,
					/// while the same value in `ScheduleTDS2Json` writes `"BroughtFwdTDSAmt":0`.
					/// </summary>
					public bool ShouldSerializeBroughtFwdTDSAmt()
					{
						if (BroughtFwdTDSAmt != 0)
							return true;
						else
							return false;
					}
					public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
					public long GrossAmount { get; set; }
					public bool ShouldSerializeGrossAmount()
					{
						if (GrossAmount != 0)
							return true;
						else
							return false;
					}
					public string HeadOfIncome { get; set; }
					public bool ShouldSerializeHeadOfIncome()
					{
						if (String.IsNullOrEmpty(HeadOfIncome))
							return false;
						else
							return true;
					}
					public long AmtCarriedFwd { get; set; }
				}
				public long TotalTDS3OnOthThanSal { get; set; }
			}
			public class ScheduleTCSJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<TCSJson> TCS { get; set; }
				public class TCSJson
				{
					public string TCSCreditOwner { get; set; }  
					public string PANOfSpouseOrOthrPrsn { get; set; }
					/// <summary>
					/// `PANOfSpouseOrOthrPrsn` is written only when it is non-empty; this is the
					/// same rule as the other PAN checks, phrased as a positive test.
					/// </summary>
					public bool ShouldSerializePANOfSpouseOrOthrPrsn()
					{
						if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
							return true;
						else
							return false;
					}
					/// <summary>
					/// `EmployerOrDeductorOrCollectTAN` is omitted only when null; "" is still
					/// written.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string EmployerOrDeductorOrCollectTAN { get; set; }
					public int DeductedYr { get; set; }
					/// <summary>
					/// `DeductedYr` is an `int` here and the test is `&gt; 0`, so both 0 and
					/// negatives are omitted. For example, -1 is dropped here but would be written
					/// by the `!= 0` checks in the TDS classes.
					/// </summary>
					public bool ShouldSerializeDeductedYr()
					{
						if (DeductedYr > 0 )
							return true;
						else
							return false;
					}
					 /// <summary>
					 /// `BroughtFwdTDSAmt` has no rule in `TCSJson` and is always written.
					 /// </summary>
					 public long BroughtFwdTDSAmt { get; set; }
					public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
					public class TCSCurrFYDtlsJson
					{
						public long TCSAmtCollOwnHand { get; set; }  
						public long TCSAmtCollSpouseOrOthrHand { get; set; }
					}
					public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
					public class TCSClaimedThisYearDtlsJson
					{
						public long TCSAmtCollOwnHand { get; set; } 
						public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
						public class TCSAmtCollOthrHandsJson
						{
							public long TCSAmtCollSpouseOrOthrHand { get; set; } 
							public string PANOfSpouseOrOthrPrsn { get; set; }
							/// <summary>
							/// The nested PAN follows the same non-empty rule as the outer
							/// `PANOfSpouseOrOthrPrsn`; the two values are independent and neither
							/// is copied from the other.
							/// </summary>
							public bool ShouldSerializePANOfSpouseOrOthrPrsn()
							{
								if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
									return true;
								else
									return false;
							}
						}											
					}
					public long AmtCarriedFwd { get; set; }
				}
				public long TotalSchTCS { get; set; }
			}
			public class VerificationJSon
			{
				/// <summary>
				/// `Declaration`, `Capacity`, `Date` and `Place` have no omission rules; `Date` is
				/// a plain string with no format check.
				/// </summary>
				public DeclarationJSon Declaration { get; set; }
				public class DeclarationJSon
				{
					public string AssesseeVerName { get; set; }
					public string FatherName { get; set; }
					public string AssesseeVerPAN { get; set; }
				}
				public string Capacity { get; set; }
				public string Date { get; set; }
				public string Place { get; set; }
			}
			public class ScheduleESOPJson
			{
				public string PanofStartUp { get; set; }
				/// <summary>
				/// `PanofStartUp` and `DPIITRegNo` below are each dropped when null or "".
				/// </summary>
				public bool ShouldSerializePanofStartUp()
				{
					if (String.IsNullOrEmpty(PanofStartUp))
						return false;
					else
						return true;
				}
				public string DPIITRegNo { get; set; }
				public bool ShouldSerializeDPIITRegNo()
				{
					if (String.IsNullOrEmpty(DPIITRegNo))
						return false;
					else
						return true;
				}
				/// <summary>
				/// Each year class declares its own nested event-detail types, so identically
				/// shaped classes are still distinct types; an instance built for one year cannot
				/// be assigned to another year's property.
				/// </summary>
				public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
				public class ScheduleESOP2122_TypeJson
				{
					public string AssessmentYear { get; set; }
					public long TaxDeferredBFEarlierAY { get; set; }
					public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
					public class ScheduleESOPEventDtlsJson
					{
						public string SecurityType { get; set; }
						/// <summary>
						/// A null event list is omitted, but `SecurityType`, `CeasedEmployee` and
						/// `DateOfCeasing` carry no null rule.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
						public class ScheduleESOPEventDtlsTypeJson
						{
							public string Date { get; set; }
							public long TaxAttributedAmt { get; set; }
						}
						public string CeasedEmployee { get; set; }
						public string DateOfCeasing { get; set; }
					}
					/// <summary>
					/// The total's key includes its suffix, so each year's object writes a
					/// differently named total key.
					/// </summary>
					public long TotalTaxAttributedAmt21 { get; set; }
					public long TaxPayableCurrentAY { get; set; }
					public long BalanceTaxCF { get; set; }
				}
				public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
				public class ScheduleESOP2223_TypeJson
				{
					public string AssessmentYear { get; set; }
					public long TaxDeferredBFEarlierAY { get; set; }
					public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
					public class ScheduleESOPEventDtlsJson
					{
						public string SecurityType { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
						public class ScheduleESOPEventDtlsTypeJson
						{
							public string Date { get; set; }
							public long TaxAttributedAmt { get; set; }
						}
						public string CeasedEmployee { get; set; }
						public string DateOfCeasing { get; set; }
					}
					public long TotalTaxAttributedAmt22 { get; set; }
					public long TaxPayableCurrentAY { get; set; }
					public long BalanceTaxCF { get; set; }
				}
				public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
				public class ScheduleESOP2324_TypeJson
				{
					public string AssessmentYear { get; set; }
					public long TaxDeferredBFEarlierAY { get; set; }
					public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
					public class ScheduleESOPEventDtlsJson
					{
						public string SecurityType { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
						public class ScheduleESOPEventDtlsTypeJson
						{
							public string Date { get; set; }
							public long TaxAttributedAmt { get; set; }
						}
						public string CeasedEmployee { get; set; }
						public string DateOfCeasing { get; set; }
					}
					/// <summary>
					/// This property has the same name as the one in `ScheduleESOP2223_TypeJson`,
					/// so this object also writes the key `TotalTaxAttributedAmt22`.
					/// </summary>
					public long TotalTaxAttributedAmt22 { get; set; }
					public long TaxPayableCurrentAY { get; set; }
					public long BalanceTaxCF { get; set; }
				}
				public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
				/// <summary>
				/// This year's type holds only `AssessmentYear` and `BalanceTaxCF`; it has no
				/// deferred amount or event details.
				/// </summary>
				public class ScheduleESOP2425_TypeJson
				{
					public string AssessmentYear { get; set; }
					public long BalanceTaxCF { get; set; }
				}
				/// <summary>
				/// `TotalTaxAttributedAmt` is stored, not summed from the yearly objects.
				/// </summary>
				public long TotalTaxAttributedAmt { get; set; }
			}
			public class AddressDetail80GJson
			{
				public string AddrDetail { get; set; }
				public string CityOrTownOrDistrict { get; set; }
				public string StateCode { get; set; }
				/// <summary>
				/// `PinCode` is a `long`, so it is written as a JSON number rather than a string.
				/// </summary>
				public long PinCode { get; set; }
			}
			public class OthersIncJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
				public class OthersIncDtlsJson
				{
					public string OthNatOfInc { get; set; }
					public long OthAmount { get; set; }
				}
			}
			public partial class OthersIncDtlsExemptJson
			{
				public string NatureofDescDivName { get; set; }
				public long OthDividendAmt { get; set; }
				/// <summary>
				/// A null `OthersIncDtls` is omitted, while `NatureofDescDivName` and
				/// `OthDividendAmt` carry no omission rule.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
			}
			public class TaxReturnPreparerJson
			{
				public string IdentificationNoOfTRP { get; set; }
				public string NameOfTRP { get; set; }
				/// <summary>
				/// `ReImbFrmGov` is always written, as 0 when unset, next to the two string
				/// identifiers.
				/// </summary>
				public long ReImbFrmGov { get; set; }
			}
		}
	}
}
