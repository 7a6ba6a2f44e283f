/*
 * Declares nested data classes that Json.NET writes to, and reads from, a JSON document. They
 * cover tax computation, payments, refund bank details, several schedules and a verification
 * block. No arithmetic happens here: every total, balance and net figure is stored exactly as a
 * caller sets it. Output is trimmed in two ways. List properties marked NullValueHandling.Ignore
 * are left out when null, and public ShouldSerializeX methods, which Json.NET looks up by name
 * before writing property X, drop zero numbers and null or empty strings. Any property with
 * neither rule is always written, as 0 for an unset long and null for an unset string or object.
 */
using System.Collections.Generic;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartB_TTIJson
            {
                public partial class ComputationOfTaxLiabilityJson
                {                    
                    /// <summary>
                    /// Every member is a long with no ShouldSerialize method, so each is written
                    /// even when 0. TaxPayableOnTotInc is not derived from the other six; the
                    /// caller must set it.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRates { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long DonationUs115BC { get; set; }
                        public long TaxIncChargUs115BBI { get; set; }
                        public long TaxAtMarginalRate { get; set; }
                        public long RebateOnAgricultureInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }                                      
                    
                    /// <summary>
                    /// These surcharge fields, EducationCess and GrossTaxLiability are independent
                    /// longs. Nothing here keeps TotalSurcharge equal to Surcharge25ofSI plus
                    /// SurchargeOnTaxPayable, so a caller that changes one must update the others
                    /// itself.
                    /// </summary>
                    public long Surcharge25ofSI{ get; set; }

                    public long SurchargeOnTaxPayable { get; set; }

                    public long TotalSurcharge { get; set; }

                    public long EducationCess { get; set; }

                    public long GrossTaxLiability { get; set; }

                    public class TaxReliefJson
                    {
                        /// <summary>
                        /// TotTaxRelief is stored, not summed. With Section90 = 500 and Section91 =
                        /// 200 it stays 0 until a caller assigns 700.
                        /// </summary>
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }

                    /// <summary>
                    /// This reference property has no null handling of its own, so a null TaxRelief
                    /// is written as JSON null rather than omitted, unless the serializer settings
                    /// say otherwise.
                    /// </summary>
                    public TaxReliefJson TaxRelief { get; set; }

                    /// <summary>
                    /// This is a plain stored value with no link to GrossTaxLiability or TaxRelief
                    /// in this code.
                    /// </summary>
                    public long NetTaxLiability { get; set; }

                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B{ get; set; }
                        public long IntrstPayUs234C { get; set; }
                        /// <summary>
                        /// TotalIntrstPay, like the other totals, is not computed from the four
                        /// fields above it.
                        /// </summary>
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }

                    public IntrstPayJson IntrstPay { get; set; }

                    /// <summary>
                    /// This is set by the caller. No code here combines NetTaxLiability and
                    /// TotalIntrstPay into it.
                    /// </summary>
                    public long AggregateTaxInterestLiability { get; set; }

                    
                }

                /// <summary>
                /// Holds the payment breakdown and the balance. With AdvanceTax = 1000 and TDS =
                /// 500, TotalTaxesPaid stays 0 and BalTaxPayable is unchanged unless a caller sets
                /// them.
                /// </summary>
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


                public class RefundJson
                {
                    /// <summary>
                    /// RefundDue and NetTaxPyblOn115TDInc are always written, including when 0.
                    /// </summary>
                    public long RefundDue { get; set; }
                    public long NetTaxPyblOn115TDInc { get; set; }

                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// This string has no ShouldSerialize method, so an unset value is written
                        /// as null.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// Ignore drops the key only when the list is null. An empty list is still
                        /// written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }

                        /// <summary>
                        /// Every field is a string with no ShouldSerialize method, so each entry
                        /// writes all five keys even when some are null.
                        /// </summary>
                        public class AddtnlBankDetailsJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            public string UseForDigitalRcptPymnt { get; set; }
                            public string UseForRefund { get; set; }

                        }

                        /// <summary>
                        /// This has the same rule as AddtnlBankDetails: a null list is omitted,
                        /// while an empty one is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                        public class ForeignBankDetailsJson
                        {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            /// <summary>
                            /// CountryCode is a long, so it is written as a JSON number, unlike the
                            /// string fields beside it, and appears as 0 when unset.
                            /// </summary>
                            public long CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }
                    }
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                }
            }

            /// <summary>
            /// Holds a list of individual payments plus a total that the caller keeps in step with
            /// them.
            /// </summary>
            public class ScheduleITJson
            {
                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a free string. Nothing here parses or checks its format, so it is
                    /// written as given.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }

                /// <summary>
                /// When no payments exist, a null list leaves the TaxPayment key out, while an
                /// empty list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }

                /// <summary>
                /// This is not summed from the Amt values. Entries of 300 and 200 leave it at 0
                /// until 500 is assigned.
                /// </summary>
                public long TotalTaxPayments { get; set; }

            }

            public class ScheduleTDS2Json
            {
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Returns false for null and for "", so the key is omitted in both cases. A
                    /// value made only of spaces is still written.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true;

                    }
                    public long AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// Only exactly 0 suppresses the key. Any other value, including a negative
                    /// one, is written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (AadhaarOfOtherPerson != 0) return true; else return false;

                    }
                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// DeductedYr is an int here, and 0 means the key is omitted.
                    /// </summary>
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0) return true; else return false;

                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0) return true; else return false;

                    }

                    /// <summary>
                    /// Each amount has its own zero test, except TaxClaimedOwnHands, which has
                    /// none.
                    /// </summary>
                    public class TaxDeductCreditDtlsJson
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (TaxDeductedOwnHands != 0) return true; else return false;
                        }
                        public long TaxDeductedIncome { get; set; }
                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (TaxDeductedIncome != 0) return true; else return false;
                        }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (TaxDeductedTDS != 0) return true; else return false;
                        }
                        /// <summary>
                        /// With no ShouldSerialize method, this one field is written as 0, while
                        /// its zero-valued neighbours disappear from the output.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; }
                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (TaxClaimedIncome != 0) return true; else return false;
                        }
                        public long TaxClaimedTDS { get; set; }
                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (TaxClaimedTDS != 0) return true; else return false;
                        }
                        public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {
                            // This uses the same null-or-empty rule as PANofOtherPerson.
                            if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// A null TaxDeductCreditDtls is written as JSON null under default serializer
                    /// settings.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0) return true; else return false;

                    }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true;
                    }
                    /// <summary>
                    /// AmtCarriedFwd has no ShouldSerialize method, so it is always present, even
                    /// at 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                }

                /// <summary>
                /// A null list drops the TDSOthThanSalaryDtls key, whereas TotalTDSonOthThanSals
                /// below is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }

                public long TotalTDSonOthThanSals { get; set; }

            }

            /// <summary>
            /// This mirrors ScheduleTDS2Json with added buyer or tenant fields. Some field types
            /// and serialization rules differ, so the two classes cannot be swapped.
            /// </summary>
            public class ScheduleTDS3Json
            {
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true;
                    }
                    public long AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (AadhaarOfOtherPerson != 0) return true; else return false;
                    }
                    /// <summary>
                    /// PANOfBuyerTenant has no ShouldSerialize method, so a null value is written
                    /// as null, unlike PANofOtherPerson above it.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public long AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (AadhaarOfBuyerTenant != 0) return true; else return false;
                    }
                    /// <summary>
                    /// This DeductedYr is a long, while the one in ScheduleTDS2Json is an int. Both
                    /// are omitted only at 0.
                    /// </summary>
                    public long DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0) return true; else return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0) return true; else return false;
                    }

                    /// <summary>
                    /// This has the same zero-test pattern as TaxDeductCreditDtlsJson, and
                    /// TaxClaimedOwnHands again lacks a check.
                    /// </summary>
                    public class Taxdeductcreditdtls1
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (TaxDeductedOwnHands != 0) return true; else return false;
                        }
                        public long TaxDeductedIncome { get; set; }
                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (TaxDeductedIncome != 0) return true; else return false;
                        }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (TaxDeductedTDS != 0) return true; else return false;
                        }
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; }
                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (TaxClaimedIncome != 0) return true; else return false;
                        }
                        public long TaxClaimedTDS { get; set; }
                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (TaxClaimedTDS != 0) return true; else return false;
                        }
                        /// <summary>
                        /// The value here is a long, so its ShouldSerialize test compares against 0
                        /// rather than checking for an empty string.
                        /// </summary>
                        public long TaxClaimedSpouseOthPrsnPAN { get; set; }
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {
                            if (TaxClaimedSpouseOthPrsnPAN != 0) return true; else return false;
                        }
                        /// <summary>
                        /// SpouseOthPrsnAadhaar is a string, so it uses the null-or-empty test
                        /// rather than a zero test.
                        /// </summary>
                        public string SpouseOthPrsnAadhaar { get; set; }
                        public bool ShouldSerializeSpouseOthPrsnAadhaar()
                        {
                            if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false; else return true;
                        }
                    }

                    public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0) return true; else return false;
                    }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true;
                    }
                    public long AmtCarriedFwd { get; set; }

                }

                /// <summary>
                /// There is no NullValueHandling attribute here, so a null list is written as JSON
                /// null instead of being omitted as in the other schedules.
                /// </summary>
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }

                public long TotalTDS3OnOthThanSal { get; set; }

            }

            public class ScheduleTCSJson
            {
                public class TCSDetailsJson
                {
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            // This has the same rule as in the other schedules, with the condition
                            // inverted: the key is written only when the string is non-null and
                            // non-empty.
                            if (!string.IsNullOrEmpty(PANofOtherPerson)) return true; else return false;
                        }
                    }

                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int DeductedYr { get; set; }

                    public bool ShouldSerializeDeductedYr()
                    {
                        // The test is greater than 0, not different from 0, so -1 is omitted here,
                        // while a DeductedYr of -1 in either TDS schedule would be written.
                        if (DeductedYr > 0) return true; else return false;
                    }
                    /// <summary>
                    /// BroughtFwdTCSAmt and AmtCarriedFwd carry no ShouldSerialize method and
                    /// always appear, even when 0.
                    /// </summary>
                    public long BroughtFwdTCSAmt { get; set; }

                    /// <summary>
                    /// Neither amount has a ShouldSerialize method, so both keys are written
                    /// whenever the TCSCurrFYDtls object is present.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }

                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                // A zero or negative TaxClaimedTCS is left out. Only positive
                                // amounts are written.
                                if (TaxClaimedTCS > 0) return true; else return false;
                            }
                            public string PANOfOthrPrsn { get; set; }
                            public bool ShouldSerializePANOfOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(PANOfOthrPrsn)) return true; else return false;
                            }
                        }
                        /// <summary>
                        /// A null TCSAmtCollOthrHands is written as JSON null. A non-null one may
                        /// serialize as {} when both of its fields are suppressed.
                        /// </summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                    }

                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }

                /// <summary>
                /// Ignore removes the TCSDetails key only for a null list. TotalSchTCS is written
                /// regardless and is not summed from the entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }

                public long TotalSchTCS { get; set; }

            }

            /// <summary>
            /// Holds the declaration details and the place and date. All values are plain strings
            /// with no ShouldSerialize methods, so unset ones are written as null.
            /// </summary>
            public class VerificationJson
            {
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                    public string Capacity { get; set; }
                }
                public DeclarationJson Declaration { get; set; }

                /// <summary>
                /// Date is a free string. No format is enforced or converted here.
                /// </summary>
                public string Date { get; set; }

                public string Place { get; set; }

            }
        }

    }
}
