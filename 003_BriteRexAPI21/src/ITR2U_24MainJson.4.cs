/*
 * Defines the Newtonsoft.Json (Json.NET) data shapes for the tax, tax-paid, refund, TDS/TCS,
 * updated-income, verification and capital-gain parts of the ITR2U_24MainJson document; the
 * classes hold values and compute none of them. Callers fill the objects and Json.NET writes them,
 * using each C# property name unchanged as the JSON key, so renaming a property renames its key.
 * Nesting of C# classes does not show in the JSON; only property nesting does. Two devices keep
 * keys out of the output: [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a
 * property whose value is null, and a public bool ShouldSerializeX() method, which Json.NET finds
 * by name, drops property X whenever it returns false. Both act only when writing; on reading, an
 * absent key leaves the property at its default, 0 or null.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class PartB_TIJson
            {
                public partial class IncFromOSJson
                {
                    /// <summary>
                    /// These numeric fields have no serialization condition, so an unset value is
                    /// still written as 0, and a key missing from input JSON leaves 0.
                    /// </summary>
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }

                }
            }

            /// <summary>
            /// Tax-computation block: four flat totals and three optional nested sections. Totals
            /// such as TotalTaxPayablDeemedTotInc are stored as given; nothing here adds Surcharge
            /// and HealthEduCess to anything, so the caller keeps them consistent.
            /// </summary>
            public class PartB_TTIJson
            {
                public long TaxPayDeemedTotIncUs115JC { get; set; }
                public long Surcharge { get; set; }
                public long HealthEduCess { get; set; }
                public long TotalTaxPayablDeemedTotInc { get; set; }

                /// <summary>
                /// With NullValueHandling.Ignore a null section is left out entirely instead of
                /// being written as "ComputationOfTaxLiability": null. An instance whose fields are
                /// all zero is still written in full, so leave it null to omit it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }


                /// <summary>
                /// No attribute and no ShouldSerialize method, so under default serializer settings
                /// a null flag is written as null and an empty string as "".
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }

                /// <summary>
                /// Every amount here is a separate long set by the caller; for example
                /// TotalSurcharge is not derived from Surcharge25ofSI and SurchargeOnAboveCrore,
                /// and nothing checks that they add up.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    /// <summary>
                    /// Long amounts carry no fractional part, so any rounding happens before the
                    /// value is assigned.
                    /// </summary>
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


                    /// <summary>
                    /// Optional, like the other nested blocks marked with Ignore: null drops the
                    /// key, an empty instance writes three zeros.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJson GrossTaxPay { get; set; }

                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }

                    /// <summary>
                    /// TaxRelief may be null and is then omitted, while NetTaxLiability beside it
                    /// is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }

                    /// <summary>
                    /// Four plain components; TaxPayableOnTotInc is stored, not calculated from the
                    /// other three.
                    /// </summary>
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

                    /// <summary>
                    /// TotTaxRelief is stored as given and is not summed from the three section
                    /// fields.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }

                    }
                    
                    /// <summary>
                    /// All five interest and fee fields are written even when zero; TotalIntrstPay
                    /// is not computed here.
                    /// </summary>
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
                /// Groups the taxes already paid with the balance; BalTaxPayable is always written,
                /// while the TaxesPaid breakdown is omitted when null.
                /// </summary>
                public class TaxPaidJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }

                    /// <summary>
                    /// TotalTaxesPaid is an independent field, so changing AdvanceTax or TDS alone
                    /// does not change it.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }

                    }
                }

                /// <summary>
                /// RefundDue is always written; the bank block is omitted only when null.
                /// </summary>
                public class RefundJson
                {
                    public long RefundDue { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }

                        /// <summary>
                        /// Ignore applies only to a null list: a null AddtnlBankDetails disappears,
                        /// but an empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                    }

                    /// <summary>
                    /// Account identifiers are kept as strings, so they are written in quotes and
                    /// any leading zeros stay as entered.
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string AccountType { get; set; }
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
            /// Holds the tax payment rows plus a TotalTaxPayments field that is not summed from the
            /// rows' Amt values.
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
                    /// Json.NET calls this because its name is ShouldSerialize plus the property
                    /// name; renaming either one without the other makes the condition stop
                    /// applying. Null and "" both return false, so the key is dropped, while a
                    /// value of " " is still written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if(string.IsNullOrEmpty(PaymentType))
                           return false;
                        return true;
                    }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// The deposit date is plain text, so Json.NET passes it through unchanged
                    /// without parsing or reformatting it.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }

            /// <summary>
            /// Salary TDS rows with a separately stored total; TotalTDSonSalaries is not derived
            /// from the rows.
            /// </summary>
            public class ScheduleTDS1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }

                /// <summary>
                /// The employer block is omitted when null, but IncChrgSal and TotalTDSSal are
                /// always written.
                /// </summary>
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

            /// <summary>
            /// TDS rows on income other than salary; the row type's conditions decide which per-row
            /// keys appear.
            /// </summary>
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
                    /// The PAN and Aadhaar conditions are independent, so a row can carry both
                    /// keys, one or neither depending on which strings are non-empty.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if(!string.IsNullOrEmpty(PANofOtherPerson))
                            return true;
                        return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if(!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return true;
                        return false;
                    }
                    public string TANOfDeductor { get; set; }

                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Only a positive year is written: the default 0 and any negative value make
                    /// this return false and drop the key, while any value above zero is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if(DeductedYr > 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// Unlike the matching field in ScheduleTDS3Json, this amount has no condition
                    /// and is written even when it is 0.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// HeadOfIncome is dropped when null or empty, but GrossAmount above it is
                    /// always written.
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if(!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        return false;
                    }
                    public long AmtCarriedFwd { get; set; }

                }
            }

            /// <summary>
            /// Same row pattern as ScheduleTDS2Json, plus buyer/tenant identifiers and extra
            /// conditions that drop zero amounts.
            /// </summary>
            public class ScheduleTDS3Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if(!string.IsNullOrEmpty(PANofOtherPerson))
                            return true;
                        return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if(!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// PANOfBuyerTenant has no condition, so null is written as null and "" as "",
                    /// while the Aadhaar field below is dropped when empty.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if(!string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                            return true;
                        return false;
                    }
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if(DeductedYr > 0)
                            return true;
                        return false;
                    }

                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// The test is != 0, so only exactly zero is dropped: 0 omits the key, while
                    /// -500 and 500 are both written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if(BroughtFwdTDSAmt != 0)
                            return true;
                        return false;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// Same rule as BroughtFwdTDSAmt: GrossAmount 0 drops the key, and any non-zero
                    /// value, negative included, is written.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if(GrossAmount != 0)
                            return true;
                        return false;
                    }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if(!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        return false;
                    }
                    public long AmtCarriedFwd { get; set; }

                }
            }

            /// <summary>
            /// TCS rows with TotalSchTCS stored as given and not summed from the rows.
            /// </summary>
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }

                public class TCSJson
                {
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if(!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// On a string, NullValueHandling.Ignore drops only null; "" is still written
                    /// as "". The PAN field above uses ShouldSerialize instead and drops both null
                    /// and "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    /// <summary>
                    /// Same positive-only year rule as in the TDS rows: 0 or below omits the key.
                    /// </summary>
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if(DeductedYr > 0)
                            return true;
                        return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// These two nested objects have no Ignore attribute, so under default settings
                    /// a null value is written as null; assign an instance to emit zero amounts
                    /// instead.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }

                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                    }

                    /// <summary>
                    /// This block has its own PAN field and condition, separate from the row-level
                    /// PANOfSpouseOrOthrPrsn; setting one does not affect the other.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                        public string PANOfSpouseOrOthrPrsn { get; set; }
                        public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                        {
                            if(!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                                return true;
                            return false;
                        }
                    }
                }
            }

            /// <summary>
            /// Updated-income block: a head-of-income breakdown, a run of separately stored amounts
            /// and two optional payment schedules. None of the amounts is derived from another
            /// here; for example NetPayable is not computed from AggrLiabilityRefund or
            /// AddtnlIncTax.
            /// </summary>
            public class PartB_ATIJson
            {
                /// <summary>
                /// No Ignore attribute, so under default settings a null HeadOfInc is written as
                /// null rather than omitted.
                /// </summary>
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
                /// <summary>
                /// Each schedule is dropped when null; when present it is written as
                /// {"TaxPayment1":{"TaxPayments":[...]},"Total":n}, with the list one level below
                /// the schedule object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                public long ReleifUS89 { get; set; }

                /// <summary>
                /// Total is stored beside the payments and is not summed from their Amt values.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public long Total { get; set; }

                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// No Ignore attribute on this list, so a null list is written as null, and
                        /// an empty one as [].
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
                /// Row type shared by ScheduleIT1Json and ScheduleIT2Json, so a change here alters
                /// both schedules' JSON. The lowercase property name slno is written as the key
                /// "slno".
                /// </summary>
                public class TaxPaymentsJson
                {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }

                /// <summary>
                /// Total is an independent field; setting Salaries and the other heads does not
                /// update it.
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
            }

            /// <summary>
            /// Declaration is omitted when null; Capacity, Date and Place are strings written as
            /// given, with null written as null under default settings.
            /// </summary>
            public class VerificationJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }
                /// <summary>
                /// Kept as text, so no date conversion happens during serialization.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }

                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                    
                }
            }

            /// <summary>
            /// ReImbFrmGov is a long and is written as 0 when unset, even if both string fields are
            /// null.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Cost deductions for a capital-gain item. TotalDedn is stored, not summed from
            /// AquisitCost, ImproveCost and ExpOnTrans.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long TotalImproveCost { get; set; }
                
                /// <summary>
                /// Drops TotalImproveCost only when it is exactly 0; ImproveCost just above has no
                /// condition and is always written, even as 0.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    if(TotalImproveCost == 0)
                        return false;
                    return true;
                }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
                /// <summary>
                /// Both this block and its detail list use Ignore, so either one being null removes
                /// its key; an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }

                public class CostOfImprovementsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                    /// <summary>
                    /// ImproveDate is a string and CostOfImpIndex a long; neither is calculated
                    /// from the other or from ImproveCost.
                    /// </summary>
                    public class CostOfImprovementsDtlsJson
                    {
                        public int slno { get; set; }
                        public long ImproveCost { get; set; }
                        public string ImproveDate { get; set; }
                        public long CostOfImpIndex { get; set; }
                    }
                }
            }

            /// <summary>
            /// Property-transfer rows; the list is omitted when null.
            /// </summary>
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    public bool ShouldSerializePANofBuyer()
                    {
                        if(!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// The property name's spelling is also the JSON key and the name the
                    /// ShouldSerializeAaadhaarOfBuyer method must match, so a change to it changes
                    /// the output key and needs the method renamed too.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if(!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// A double, so Json.NET writes it with a decimal point: a share of 50 goes out
                    /// as 50.0 and 33.5 as 33.5.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Stored as a number, so it is written without quotes.
                    /// </summary>
                    public long PinCode { get; set; }
                }
            }

            /// <summary>
            /// Capital-gain computation for one asset type. BalanceCG and CapgainonAssets are
            /// stored as given, not derived from FullConsideration minus DeductSec48.TotalDedn, and
            /// DeductSec48 is omitted when null.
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
            /// Same tail fields as EquityOrUnitSec94TypeJson but without the four unquoted-share
            /// consideration fields.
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

            /// <summary>
            /// Rows for capital gains carried from earlier years; the list is omitted when null,
            /// and each row's amounts are always written.
            /// </summary>
            public class UnutilizedCgPrvYrStcgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
            }

            /// <summary>
            /// The list has no Ignore attribute, so under default settings a null list is written
            /// as null rather than omitted.
            /// </summary>
            public class NRITaxUsDTAAStcgTypeJson
            {
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The three rates are float, which holds about seven significant digits; a
                    /// rate such as 10.5 is stored exactly, while others are kept as the nearest
                    /// float value.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }

            /// <summary>
            /// Per-share or per-unit figures are double and totals are long. Totals are not
            /// computed here: with NumSharesUnits 10 and SalePricePerShareUnit 100.5, TotSaleValue
            /// stays whatever the caller sets, not 1005.
            /// </summary>
            public class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelowerB1B2 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }
            }

            /// <summary>
            /// Five long buckets that are always written, even as 0. The DateRange wrapper has no
            /// Ignore attribute, so under default settings a null value is written as null.
            /// </summary>
            public class DateRangeTypeJson
            {
                public DateRangeJson DateRange { get; set; }
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
            }
        }
    }
}
