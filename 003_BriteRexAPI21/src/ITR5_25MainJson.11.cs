/*
 * Defines the nested data classes that Newtonsoft.Json reads into and writes out for the tax-paid,
 * refund, schedule, verification, address and capital-gain sections under ITR5Json. The classes
 * hold no logic beyond auto-properties. Amounts are long, a few rates and shares are float, and
 * names, codes and dates are strings. Output is trimmed in two ways. A JsonProperty attribute with
 * NullValueHandling.Ignore drops a property whose value is null, and a public ShouldSerializeX
 * method, which Json.NET calls by naming convention before writing property X, drops X when it
 * returns false. Properties with neither are written even at default values, and nulls among them
 * follow the serializer settings.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartB_TTIJson
                {
                    /// <summary>
                    /// Groups the taxes-paid breakdown with the payable and refund-adjust figures.
                    /// None of these longs has a ShouldSerialize method or attribute, so each is
                    /// written even when it is 0.
                    /// </summary>
                    public class TaxPaidJson
                    {
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public long BalTaxPayable { get; set; }
                        public long NetTaxPayable115TD { get; set; }
                        public long TaxPayable115TD { get; set; }
                        public long NetRefundAdjust { get; set; }
                        /// <summary>
                        /// TotalTaxesPaid is a plain stored value. No code here sums AdvanceTax,
                        /// TDS, TCS and SelfAssessmentTax into it, so it holds whatever the caller
                        /// set.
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
                    /// RefundDue is always written. The bank block below can be left out entirely.
                    /// </summary>
                    public class RefundJSon
                    {
                        public long RefundDue { get; set; }
                        /// <summary>
                        /// With Ignore, a null BankAccountDtls leaves the key out of the output
                        /// rather than writing it as null. On reading, a missing key leaves this
                        /// property null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }
                        public class BankAccountDtlsJson
                        {
                            /// <summary>
                            /// BankDtlsFlag has no attribute or ShouldSerialize method, so it is
                            /// written even when null, subject to the serializer's null setting.
                            /// </summary>
                            public string BankDtlsFlag { get; set; }
                            /// <summary>
                            /// The two lists are handled independently. A null list is left out,
                            /// but an empty list is still written as an empty JSON array.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                            /// <summary>
                            /// One entry per domestic account. All five strings are written as
                            /// given, because none has its own omission rule.
                            /// </summary>
                            public class AddtnlBankDetailsJson
                            {
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string UseForRefund { get; set; }
                                public string AccountType { get; set; }
                            }

                            /// <summary>
                            /// Foreign account entry. Its BankName is separate from the one in
                            /// AddtnlBankDetailsJson, so changing one class does not affect the
                            /// other.
                            /// </summary>
                            public class ForeignBankDetailsJson
                            {
                                public string SWIFTCode { get; set; }
                                public string BankName { get; set; }
                                public string CountryCode { get; set; }
                                public string IBAN { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// TotalTaxPayments is stored, not derived from the Amt values in TaxPayment. It is
                /// written even when the list is null and therefore left out.
                /// </summary>
                public class ScheduleITJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public long TotalTaxPayments { get; set; }
                    public class TaxPaymentJson
                    {
                        public string BSRCode { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                        public string PaymentType { get; set; }
                        /// <summary>
                        /// PaymentType is dropped when it is null or empty and written for any
                        /// other string. The other four fields of an entry are always written.
                        /// </summary>
                        public bool ShouldSerializePaymentType() { if (string.IsNullOrEmpty(PaymentType)) return false; else return true; }
                    }
                }
                /// <summary>
                /// The list carries NullValueHandling.Ignore, so a null list vanishes from the
                /// output while the total is still written.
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
                        /// The PAN and Aadhaar checks are independent, so an entry can carry either
                        /// identifier, both, or neither.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                        public string TANOfDeductor { get; set; }
                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// Numeric checks here test != 0. For example, DeductedYr 0 leaves the key
                        /// out, while any non-zero value, negative included, is written.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                        /// <summary>
                        /// BroughtFwdTDSAmt has no ShouldSerialize method in this class, so it is
                        /// written as 0 when unset. The TDS3 entry behaves differently.
                        /// </summary>
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// TaxDeductCreditDtls has no null handling of its own. A null value
                        /// follows the serializer setting, and a non-null one applies the omission
                        /// rules inside TaxDeductCreditDtlsJson to each of its fields.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                        public string HeadOfIncome { get; set; }
                        public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                        /// <summary>
                        /// AmtCarriedFwd is always written, including when it is 0.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                        public string TDSSection { get; set; }
                        public bool ShouldSerializeTDSSection() { if (string.IsNullOrEmpty(TDSSection)) return false; else return true; }
                    }
                }
                /// <summary>
                /// Unlike the TDS2 and TCS schedules, this list has no NullValueHandling attribute,
                /// so a null list follows the serializer's null setting instead of being dropped.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public long TotalTDS3OnOthThanSal { get; set; }
                    public class TDS3onOthThanSalDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                        /// <summary>
                        /// PANOfBuyerTenant has no ShouldSerialize method, so it is written even
                        /// when null or empty. AadhaarOfBuyerTenant, next to it, is dropped in that
                        /// case.
                        /// </summary>
                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        public bool ShouldSerializeAadhaarOfBuyerTenant() { if (string.IsNullOrEmpty(AadhaarOfBuyerTenant)) return false; else return true; }
                        public long DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// Here a zero BroughtFwdTDSAmt is omitted, whereas the same property in
                        /// TDSOthThanSalaryDtlsJson is written as 0.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                        /// <summary>
                        /// This reuses the same TaxDeductCreditDtlsJson type as the TDS2 entry, so
                        /// the omission rules in that class apply to both schedules.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                        public string HeadOfIncome { get; set; }
                        public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                        public long AmtCarriedFwd { get; set; }
                        public string TDSSection{ get; set; }
                        public bool ShouldSerializeTDSSection() { if (string.IsNullOrEmpty(TDSSection)) return false; else return true; }
                    }
                }
                /// <summary>
                /// The list is dropped when null. TotalSchTCS is stored, not summed from the
                /// entries.
                /// </summary>
                public class ScheduleTCSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public long TotalSchTCS { get; set; }
                    public class TCSDetailsJson
                    {
                        /// <summary>
                        /// The collector details object has no attribute, so a null value follows
                        /// the serializer setting rather than being skipped.
                        /// </summary>
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                        /// <summary>
                        /// DeductedYr is an int here, while the TDS entries use long.
                        /// </summary>
                        public int DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            // This check uses > 0 rather than != 0, so zero and negative values
                            // are both omitted. For example, -3 is dropped here but would be
                            // written by the TDS versions.
                            if (DeductedYr > 0) return true;
                            else return false;
                        }
                        public long BroughtFwdTCSAmt { get; set; }
                        public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                        public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                        public long AmtCarriedFwd { get; set; }
                        /// <summary>
                        /// Of the three strings, only PANofOtherPerson can be left out, and only
                        /// when it is null or empty.
                        /// </summary>
                        public class EmployerOrDeductorOrCollectDetlJson
                        {
                            public string TCSCreditName { get; set; }
                            public string TAN { get; set; }
                            public string PANofOtherPerson { get; set; }
                            public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                        }
                        /// <summary>
                        /// Both amounts are always written. Note that TCSAmtCollOthrHands is a long
                        /// in this class.
                        /// </summary>
                        public class TCSCurrFYDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }
                            public long TCSAmtCollOthrHands { get; set; }
                        }
                        /// <summary>
                        /// The property name TCSAmtCollOthrHands has type long in TCSCurrFYDtlsJson
                        /// but is an object here. Code filling one cannot assign to the other
                        /// directly.
                        /// </summary>
                        public class TCSClaimedThisYearDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }
                            public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                            public class TCSAmtCollOthrHandsJson
                            {
                                public long TaxClaimedTCS { get; set; }
                                public string PANOfOthrPrsn { get; set; }
                                public bool ShouldSerializePANOfOthrPrsn()
                                {
                                    // This is the same null-or-empty rule as the other string
                                    // checks, written in positive form. A non-empty PAN is
                                    // written, and anything else drops the key.
                                    if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                        return true;
                                    else
                                        return false;
                                }
                            }
                        }
                    }
                }
                /// <summary>
                /// Verification has a single Declaration object. A null Declaration follows the
                /// serializer's null setting.
                /// </summary>
                public class VerificationJson
                {
                    public DeclarationJSon Declaration { get; set; }
                    public class DeclarationJSon
                    {
                        public string AssesseeVerName { get; set; }
                        public string FatherName { get; set; }
                        public string AssesseeVerPAN { get; set; }
                        public string Capacity { get; set; }
                        public string Place { get; set; }
                        /// <summary>
                        /// Date is a plain string, so its format is whatever the caller stores.
                        /// Nothing here parses or checks it.
                        /// </summary>
                        public string Date { get; set; }
                    }
                }
                /// <summary>
                /// Unlike AddressDetailJson, this address has no ShouldSerialize methods, so
                /// PinCode is written even when it is 0.
                /// </summary>
                public class AddressDetail80GJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }
                public class OthersIncJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so a null list follows the
                    /// serializer setting.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureExempt { get; set; }
                        /// <summary>
                        /// NatureExempt is omitted when null or empty. OthNatOfInc and OthAmount
                        /// are always written.
                        /// </summary>
                        public bool ShouldSerializeNatureExempt() { if (string.IsNullOrEmpty(NatureExempt)) return false; else return true; }
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
                public class UnutilizedCgJson
                {
                    /// <summary>
                    /// A null list is dropped from the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }
                        public string SectionClmd { get; set; }
                        public string YrInWhichAssetAcq { get; set; }
                        /// <summary>
                        /// Of the entry's fields, only YrInWhichAssetAcq can be omitted, when it is
                        /// null or empty. DateofWithdrawalBE is a string written as given.
                        /// </summary>
                        public bool ShouldSerializeYrInWhichAssetAcq() { if (!string.IsNullOrEmpty(YrInWhichAssetAcq)) return true; else return false; }
                        public long AmtUtilized { get; set; }
                        public long AmtUnutilized { get; set; }
                        public string DateofWithdrawalBE { get; set; }
                    }
                }
                public class TrnsfImmblPrprtyJson
                {
                    /// <summary>
                    /// A null list is dropped from the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// Buyer PAN and Aadhaar are each dropped independently when null or empty.
                        /// NameOfBuyer is always written.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer() { if (!string.IsNullOrEmpty(PANofBuyer)) return true; else return false; }
                        public string AaadhaarOfBuyer { get; set; }
                        public bool ShouldSerializeAaadhaarOfBuyer() { if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) return true; else return false; }
                        /// <summary>
                        /// PercentageShare is a float, which carries about seven significant
                        /// digits, so a fractional share may not round-trip exactly.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        /// <summary>
                        /// PinCode is always written, but ZipCode only when non-empty. An entry
                        /// that fills only ZipCode therefore still writes PinCode as 0.
                        /// </summary>
                        public long PinCode { get; set; }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode() { if (!string.IsNullOrEmpty(ZipCode)) return true; else return false; }
                    }
                }
                public class NRICgDTAAJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so a null list follows the
                    /// serializer setting.
                    /// </summary>
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string DTAAarticle { get; set; }
                        /// <summary>
                        /// The three rates are float while DTAAamt is long. Every field of an entry
                        /// is written, with no omission rules.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }
                    }
                }
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }
                    /// <summary>
                    /// A null DeductSec48 is dropped from the output, while the four long amounts
                    /// around it are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    /// <summary>
                    /// BalanceCG and CapgainonAssets are stored values. Nothing here derives them
                    /// from FullConsideration and the deductions.
                    /// </summary>
                    public long BalanceCG { get; set; }
                    public long LossSec94of7Or94of8 { get; set; }
                    public long CapgainonAssets { get; set; }
                }
                public class DeductSec48Json
                {
                    /// <summary>
                    /// TotalDedn is not computed from the other four fields. It holds whatever the
                    /// caller sets.
                    /// </summary>
                    public long Reduction48iii { get; set; }
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }
                public class DateRangeJson
                {
                    /// <summary>
                    /// All five buckets are always written, including zeros.
                    /// </summary>
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    /// <summary>
                    /// This class matches DateRangeJson except for its second property name. The
                    /// two produce different JSON keys and cannot be used in place of each other.
                    /// </summary>
                    public long Up16Of6To15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                public partial class ExciseCustomsVATJson
                {
                    public long UnionExciseDuty { get; set; }
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    /// <summary>
                    /// TotExciseCustomsVAT is stored, not summed from the eight fields above it.
                    /// All nine values are written even when 0.
                    /// </summary>
                    public long TotExciseCustomsVAT { get; set; }
                }
                public class TaxDeductCreditDtlsJson
                {
                    public long TaxDeductedOwnHands { get; set; }
                    /// <summary>
                    /// Each numeric field with a ShouldSerialize method is dropped when it is 0 and
                    /// written otherwise, negatives included.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                    /// <summary>
                    /// TaxClaimedOwnHands is the one amount here without a ShouldSerialize method,
                    /// so it is written even when 0.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    /// <summary>
                    /// The spouse or other-person PAN and Aadhaar are each omitted independently
                    /// when null or empty.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar() { if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false; else return true; }

                }
                /// <summary>
                /// PinCode is dropped at 0 and ZipCode when null or empty. An address can therefore
                /// carry either one, or neither when both are unset.
                /// </summary>
                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode() { if (PinCode == 0) return false; else return true; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                }

                /// <summary>
                /// This has the same omission rules as AddressDetailJson, plus a CountryCode string
                /// that is always written.
                /// </summary>
                public class AddressDetailWithZipCodeJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// CountryCode has no ShouldSerialize method, so it is written even when null,
                    /// subject to the serializer's null setting.
                    /// </summary>
                    public string CountryCode { get; set; }
                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode() { if (PinCode == 0) return false; else return true; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                }

                /// <summary>
                /// All three amounts are always written. IncOfCurYrAfterSetOff is stored, not
                /// computed from the other two.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// This class has the same three properties as SpeculativeIncJSon, so both write
                /// identical keys. They remain separate types, and a value of one cannot be
                /// assigned to the other.
                /// </summary>
                public class SpecifiedIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }
        }
    }
}
