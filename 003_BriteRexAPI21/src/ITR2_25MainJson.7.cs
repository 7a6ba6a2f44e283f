/*
 * Holds plain data classes that Json.NET turns into JSON and reads back from it, for one part of
 * an ITR2 return: tax liability and relief, taxes paid, refund bank details, tax payment and
 * deduction schedules, TCS, verification, capital-gain breakdowns, addresses and ESOP schedules.
 * No attribute renames a property, so each JSON key is exactly the C# property name, and the
 * nesting of classes and lists is the nesting of the JSON objects. No class computes anything;
 * totals are stored as the caller sets them. Output is shaped only by NullValueHandling.Ignore on
 * reference properties and by ShouldSerialize predicates that drop empty strings or zero numbers.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;


namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {

            #region PartB_TTI

            public partial class PartB_TTIJson
            {
                #region ComputationOfTaxLiability

                public partial class ComputationOfTaxLiabilityJson
                {
                    #region TaxReliefJson
                    /// <summary>
                    /// Serialized as the object under the TaxRelief key of
                    /// ComputationOfTaxLiabilityJson. Its four long fields are always written, so a
                    /// relief of zero appears as 0 rather than being left out.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        /// <summary>
                        /// Nothing in this class keeps this equal to the three section amounts;
                        /// whoever fills the object must set it. For example, 100, 0 and 50 give a
                        /// total of 150 only if the caller writes 150 here.
                        /// </summary>
                        public long TotTaxRelief { get; set; }
                    }
                    #endregion

                    #region IntrstPayJson
                    /// <summary>
                    /// Holds interest and fee amounts as whole numbers. Like the other nested value
                    /// holders here, it has no predicates, so every field is written even when it
                    /// is 0.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        /// <summary>
                        /// Stored as given. It is not summed from the interest fields and the
                        /// late-filing fee.
                        /// </summary>
                        public long TotalIntrstPay { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// With Ignore, a null TaxRelief makes the key disappear from the JSON instead
                    /// of being written as null. When reading, a missing key leaves the property
                    /// null, so code that reads it must check for null before using its fields.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    /// <summary>
                    /// This long has no ShouldSerialize predicate, so it is always emitted, and a
                    /// default object writes 0.
                    /// </summary>
                    public long NetTaxLiability { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }

                    #region TaxPayableOnTIJson
                    /// <summary>
                    /// Its four long fields are always written. The relation between the
                    /// normal-rate, special-rate, rebate and total fields is not enforced here.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long RebateOnAgriInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }
                    #endregion

                    #region GrossTaxPayJson
                    /// <summary>
                    /// Holds three long amounts with no predicates or attributes, so every field is
                    /// always written.
                    /// </summary>
                    public class GrossTaxPayJson
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }
                    #endregion
                }
                #endregion
                #region TaxPaid
                /// <summary>
                /// Serialized with the nested TaxesPaid object and a balance. BalTaxPayable is not
                /// derived from TotalTaxesPaid or from any liability field in this code.
                /// </summary>
                public class TaxPaidJson
                {
                    #region TaxesPaidJson
                    /// <summary>
                    /// TotalTaxesPaid is a plain stored value. The advance, TDS, TCS and
                    /// self-assessment fields are not added up here.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// A null TaxesPaid is left out of the output. An object whose amounts are all
                    /// zero is still written in full.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }
                }
                #endregion
                #region Refund
                /// <summary>
                /// Pairs the refund amount with optional bank details. A refund of 0 is still
                /// written because RefundDue has no predicate.
                /// </summary>
                public class RefundJson
                {
                    #region BankAccountDtlsJson

                    /// <summary>
                    /// Each list is dropped when null, but an empty list is still written as []
                    /// because Ignore only reacts to null. Setting a list to null instead of
                    /// leaving it empty removes the key.
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// A string with no predicate: a null value is written as JSON null, unless
                        /// the serializer settings themselves ignore nulls.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                    }
                    #endregion

                    #region BankDetailTypeJson
                    /// <summary>
                    /// Every member is a string, including the account number and the refund
                    /// choice, so leading zeros or letters pass through unchanged. No field is
                    /// checked or dropped when empty.
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string AccountType { get; set; }
                        public string UseForRefund { get; set; }


                    }
                    #endregion

                    #region ForeignBankDtlsJson
                    /// <summary>
                    /// Foreign account details kept as strings. There is no predicate, so null
                    /// fields are written as null under default settings.
                    /// </summary>
                    public class ForeignBankDtlsJson
                    {
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        public string IBAN { get; set; }
                        public string CountryCode { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Always written, including 0 when no refund is due.
                    /// </summary>
                    public long RefundDue { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                }
                #endregion
            }
            #endregion


            #region ScheduleIT
            /// <summary>
            /// Holds the tax payment rows and their total. TotalTaxPayments is set by the caller
            /// and not summed from the Amt of each row.
            /// </summary>
            public class ScheduleITJson
            {
                public class TaxPaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET calls a method named ShouldSerialize plus the property name before
                    /// writing that property. Here null and "" both return false, so the
                    /// PaymentType key is omitted, while any other text, even a single space, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType)) return false;
                        else return true;
                    }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// The deposit date is a plain string, so its format is whatever the caller
                    /// stores; nothing here parses or checks it.
                    /// </summary>
                    public string DateDep { get; set; }
                    /// <summary>
                    /// The serial number is kept as a long, so leading zeros in a source value
                    /// would be lost when it is converted to this type.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }

                /// <summary>
                /// A null list removes TaxPayment from the output; an empty list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
            }
            #endregion

            #region ScheduleTDS1
            /// <summary>
            /// Holds salary TDS rows and a total. The total is set by the caller and not summed
            /// from TotalTDSSal of each row.
            /// </summary>
            public class ScheduleTDS1Json
            {
                public class TDSonSalaryJson
                {
                    /// <summary>
                    /// The TAN and name are strings with no predicates, so empty values are still
                    /// written.
                    /// </summary>
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TAN { get; set; }
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                    }

                    /// <summary>
                    /// A null detail object is dropped from this row's JSON. The two amount fields
                    /// after it are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }

                /// <summary>
                /// A null list omits the key; an empty list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }
            }
            #endregion

            #region Schedule TDS2-3JsonJson
            /// <summary>
            /// TDS rows other than salary. Each row leaves out optional identity fields and the
            /// year through its predicates, while every amount except the nested credit object is
            /// always written.
            /// </summary>
            public class ScheduleTDS2Json
            {
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Returns true only for non-empty text, so a null or "" PAN leaves no key at
                    /// all rather than an empty string.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofOtherPerson)) return true;
                        else return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// Follows the same rule as the PAN predicate: the Aadhaar key appears only
                    /// when it holds at least one character.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfOtherPerson)) return true;
                        else return false;
                    }
                    public string TANOfDeductor { get; set; }
                    public string TDSSection { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Only positive values are written. The default int 0, and any negative
                    /// number, drop the key; for example 2023 is written and 0 is not.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0) return true;
                        else return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// Uses the shared TaxDeductCreditDtlsJson type declared further down in this
                    /// class. A null value removes the key from the row.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    /// <summary>
                    /// Unlike the matching field in ScheduleTDS3Json, this has no predicate, so 0
                    /// is written.
                    /// </summary>
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// An empty head of income is left out; any non-empty text is written as it
                    /// stands.
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Always written, so a row with nothing carried forward shows 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }

                /// <summary>
                /// A null list drops the key; the total below is still written and is not computed
                /// from the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
            }

            /// <summary>
            /// Shaped like ScheduleTDS2Json but with extra buyer or tenant identity fields and
            /// without TANOfDeductor. Here BroughtFwdTDSAmt and GrossAmount are also dropped when
            /// zero.
            /// </summary>
            public class ScheduleTDS3Json
            {

                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofOtherPerson)) return true;
                        else return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfOtherPerson)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// This PAN has no predicate, so it is written even when null or empty. The
                    /// Aadhaar field that follows is dropped when empty.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfBuyerTenant)) return true;
                        else return false;
                    }
                    public string TDSSection { get; set; }
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0) return true;
                        else return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Tests != 0 rather than &gt; 0, so a negative amount is still written and
                    /// only exactly 0 is omitted.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0) return true;
                        else return false;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// A gross amount of 0 removes the key for this row. In ScheduleTDS2Json the
                    /// same field is always written.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0) return true;
                        else return false;
                    }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Has no predicate, so it is written even when 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                /// <summary>
                /// Set by the caller; it is not summed from the rows of TDS3onOthThanSalDtls.
                /// </summary>
                public long TotalTDS3OnOthThanSal { get; set; }
            }
            #endregion

            #region Schedule TDS - TCS
            /// <summary>
            /// Holds TCS rows and their total. TotalSchTCS is stored as given and is not summed
            /// from the rows.
            /// </summary>
            public class ScheduleTCSJson
            {
                public class TCSJson
                {
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// An empty or null PAN is omitted. The same rule applies to the PAN inside
                    /// TCSClaimedThisYearDtlsJson, which is a separate property at a deeper level.
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// Ignore on a string only drops null. An empty string is still written as "",
                    /// unlike the predicate-guarded strings in this row.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Only a positive year is written; 0 and negatives leave the key out.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0) return true;
                        else return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }

                    #region TCSCurrFYDtlsJson
                    /// <summary>
                    /// Both amounts are always written, including 0.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                    }
                    #endregion

                    #region TCSClaimedThisYearDtlsJson
                    /// <summary>
                    /// Has the same two amounts as TCSCurrFYDtlsJson plus an optional PAN that is
                    /// dropped when empty. It is a separate type, so values are not shared between
                    /// the two.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                        public string PANOfSpouseOrOthrPrsn { get; set; }
                        public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                        {
                            if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true;
                            else return false;
                        }
                    }
                    #endregion

                    /// <summary>
                    /// These two objects carry no Ignore attribute, so under default settings a
                    /// null value is written as null rather than omitted.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }
            }
            #endregion

            #region Verification
            /// <summary>
            /// Holds the declaration and its context. Capacity, Date and Place are strings with no
            /// predicates, so null values are written as null under default settings.
            /// </summary>
            public class VerificationJson
            {
                #region DeclarationJson
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
                #endregion

                /// <summary>
                /// A null Declaration is left out of the JSON entirely.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }
                /// <summary>
                /// A plain string with no format enforced; the JSON holds exactly the text stored
                /// here.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }
            }
            #endregion


            #region TaxReturnPreparer
            /// <summary>
            /// The two identifying fields are strings and the reimbursement is a long that is
            /// always written, even when 0.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            #endregion

            #region Sec50CDeductSec48
            /// <summary>
            /// Used by EquityOrUnitSec94TypeJson and EquityOrUnitSec94TypeMFonSTTJson as their
            /// DeductSec48 object. TotalDedn is stored, not added up from the costs here.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long TotalImproveCost { get; set; }
                /// <summary>
                /// Only exactly 0 is omitted. A non-zero value, negative included, is written, and
                /// ImproveCost next to it is always written.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    if (TotalImproveCost == 0) return false;
                    else return true;
                }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            #endregion

            #region DeductSec48_1121_BE
            /// <summary>
            /// Has both indexed and plain costs plus two totals, all longs that are always written.
            /// The totals are not derived from the other fields here.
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
            #endregion

            #region TrnsfImmblPrprty
            /// <summary>
            /// Wraps a list of property transfer rows. A null list removes the key, and an empty
            /// list writes [].
            /// </summary>
            public class TrnsfImmblPrprtyJson
            {
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// A null or empty buyer PAN is left out of the row.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer)) return true;
                        else return false;
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    /// <summary>
                    /// Written only when non-empty. The property name is used as the JSON key
                    /// exactly as spelled.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// A double, so a share such as 33.33 keeps its fraction. Json.NET writes it as
                    /// a JSON number.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// A long with no predicate, so a missing PIN is written as 0 rather than
                    /// omitted.
                    /// </summary>
                    public long PinCode { get; set; }
                }

                /// <summary>
                /// The blank line does not matter: the attribute still applies to the
                /// TrnsfImmblPrprtyDtls property below it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
            }
            #endregion

            #region EquityOrUnitSec94TypeJson
            /// <summary>
            /// Holds the consideration figures and capital-gain results for one asset. BalanceCG
            /// and CapgainonAssets are stored as given, not computed from the consideration and
            /// deduction here.
            /// </summary>
            public class EquityOrUnitSec94TypeJson
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }
                /// <summary>
                /// A null DeductSec48 removes the key, while the long fields around it are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            #endregion

            #region EquityOrUnitSec94TypeMFonStt

            /// <summary>
            /// A smaller version of EquityOrUnitSec94TypeJson without the unquoted-share
            /// consideration fields. It shares the same DeductSec48Json type and the same Ignore
            /// rule for it.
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
            #endregion

            #region UnutilizedCgPrvYrStcgJson
            /// <summary>
            /// Wraps a list of rows; a null list omits the key and an empty one writes [].
            /// </summary>
            public class UnutilizedCgPrvYrStcgJson
            {
                #region UnutilizedCgPrvYrDtlsJson
                /// <summary>
                /// Years and section are strings, and the two amounts are longs that are always
                /// written, even when 0.
                /// </summary>
                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                } 
                #endregion

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
            }
            #endregion

            #region NRITaxUsDTAAStcgTypeJson
            /// <summary>
            /// Holds DTAA rows for one item. The list has no Ignore, so a null value is written as
            /// null under default settings.
            /// </summary>
            public class NRITaxUsDTAAStcgTypeJson
            {
                #region NRIDTAADtlsJson
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The rates are float, so a value such as 7.5 keeps its fraction but has only
                    /// single precision. ApplicableRate is stored, not chosen from the two rates
                    /// here.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
                #endregion

                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
            }
            #endregion

            #region Schedule112A115ADTypeJson
            /// <summary>
            /// Holds one share or unit sale row. Counts, per-unit prices, acquisition cost and
            /// expenses are doubles, while sale value, totals and Balance are longs, so rounding is
            /// left to whoever fills the fields.
            /// </summary>
            public class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }
                public string ShareTransferredOnOrBefore { get; set; }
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
                /// <summary>
                /// Not computed here from TotSaleValue and TotalDeductions; the caller sets it.
                /// </summary>
                public long Balance { get; set; }
            }
            #endregion

            #region DateRangeTypeJson
            /// <summary>
            /// Wraps one DateRange object with five long buckets that are always written. A null
            /// DateRange is written as null, since the property has no Ignore.
            /// </summary>
            public class DateRangeTypeJson
            {
                #region DateRangeJson
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                #endregion

                public DateRangeJson DateRange { get; set; }
            }
            #endregion

            #region AddressDetail80GJson
            /// <summary>
            /// Its PinCode is a long with no predicate, so 0 is written. AddressDetailJson instead
            /// uses an int and drops 0.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            #endregion

            #region AddressDetailJson
            
            /// <summary>
            /// Shaped like the 80G address but with an optional ZipCode. Both PinCode and ZipCode
            /// are left out when they are unset.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public int PinCode { get; set; }
                /// <summary>
                /// PinCode is an int, so an unset value of 0 is omitted and any non-zero value is
                /// written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0) return false;
                    else return true;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// A null or empty ZipCode is not written, so an address can carry a PIN, a ZIP,
                /// both or neither.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode)) return false;
                    else return true;
                }
            }
            #endregion

            #region AddressDetailWithZipCodeJson
            /// <summary>
            /// Adds CountryCode to AddressDetailJson and stores PinCode as a long. It uses the same
            /// rules for omitting a PIN of 0 and an empty ZIP.
            /// </summary>
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0) return false;
                    else return true;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode)) return false;
                    else return true;
                }
            }
            #endregion

            #region TaxDeductCreditDtlsJson
            /// <summary>
            /// Shared by the TDS2 and TDS3 rows. The six amounts are always written, and the two
            /// identity fields of the spouse or other person appear only when non-empty.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                public long TaxDeductedTDS { get; set; }
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// A null or empty PAN leaves this key out of the nested credit object.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (!string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return true;
                    else return false;
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (!string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return true;
                    else return false;
                }
            }
            #endregion
            #region ScheduleESOPJson
            public partial class ScheduleESOPJson
            {
                #region ScheduleESOP2122_TypeJson
                /// <summary>
                /// Holds one assessment-year block of the ESOP schedule. Its event details and
                /// totals are stored as given, and nothing here links TotalTaxAttributedAmt21 to
                /// the amounts in the event list.
                /// </summary>
                public class ScheduleESOP2122_TypeJson
                {
                    #region ScheduleESOPEventDtlsJson
                    /// <summary>
                    /// Holds the security type, the event list and the ceasing details, all strings
                    /// or a list with no predicates.
                    /// </summary>
                    public class ScheduleESOPEventDtlsJson
                    {
                        #region ScheduleESOPEventDtlsTypeJson
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        #endregion

                        public string SecurityType { get; set; }

                        /// <summary>
                        /// Has no Ignore, so a null list is written as null under default settings,
                        /// and an empty one as [].
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }

                        public string CeasedEmployee { get; set; }

                        /// <summary>
                        /// Kept as a string with no date parsing or check.
                        /// </summary>
                        public string DateOfCeasing { get; set; }
                    }

                    #endregion
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }

                    /// <summary>
                    /// The 21 in the name is part of the JSON key, which is why this block cannot
                    /// reuse the property name of the 2223 block.
                    /// </summary>
                    public long TotalTaxAttributedAmt21 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                    
                }
                #endregion

                #region ScheduleESOP2223_TypeJson
                /// <summary>
                /// Has the same shape as ScheduleESOP2122_TypeJson, but its nested classes are
                /// separate types. Objects from one block therefore cannot be assigned to the other
                /// without copying the fields.
                /// </summary>
                public class ScheduleESOP2223_TypeJson
                {
                    #region ScheduleESOPEventDtlsJson
                    public class ScheduleESOPEventDtlsJson
                    {
                        #region ScheduleESOPEventDtlsTypeJson
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        #endregion

                        public string SecurityType { get; set; }

                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }

                        public string CeasedEmployee { get; set; }

                        public string DateOfCeasing { get; set; }
                    }

                    #endregion
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }

                    /// <summary>
                    /// Written under the key TotalTaxAttributedAmt22; the other fields in this
                    /// block have the same names as in the 2122 block.
                    /// </summary>
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                }
                #endregion

                #region ScheduleESOP2324_TypeJson
                public partial class ScheduleESOP2324_TypeJson
                {
                    /// <summary>
                    /// These two fields are the only members declared for this block at this point.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                }
                #endregion

                /// <summary>
                /// Both identifiers are strings with no predicates, so null values are written as
                /// null under default settings.
                /// </summary>
                public string PanofStartUp { get; set; }
                public string DPIITRegNo { get; set; }
                /// <summary>
                /// None of the five year-block properties has Ignore, so an unset block is written
                /// as null rather than omitted.
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
                public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
                public ScheduleESOP2526_TypeJson ScheduleESOP2526_Type { get; set; }
                /// <summary>
                /// Stored as set. It is not summed here from the totals of the year blocks.
                /// </summary>
                public long TotalTaxAttributedAmt { get; set; }
            }

            #endregion
        }
    }
}
