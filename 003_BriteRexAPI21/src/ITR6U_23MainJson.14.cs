/*
 * Declares data classes that Newtonsoft.Json maps to and from one nested JSON document. Each class
 * stands for one object in that document, and its properties match that object's keys. Parents
 * hold children through typed properties and lists, so serializing a parent such as PartB_TTIJSon
 * walks down into ComputationOfTaxLiability, TaxPaid and Refund in turn. Child objects and lists
 * marked NullValueHandling.Ignore drop their key when null, and ShouldSerialize methods, which
 * Newtonsoft.Json finds by name, drop chosen fields when they are empty or zero. Nothing here
 * computes a value, so totals are only what the caller stores.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// Sits four partial classes deep, so code outside must name it through the
                    /// whole nested path, ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon
                    /// included. Every property is written on each serialization, null strings
                    /// included.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode is a long, so a code written with leading zeros keeps none of
                        /// them after a round trip, and a non-numeric code cannot be read into it.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// The date is a plain string with no format check, so whatever text the
                        /// caller sets is written unchanged.
                        /// </summary>
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                }
            }
            /// <summary>
            /// Holds the flag and date as strings with no check, while the amount is a whole-number
            /// long that is written even when zero.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
            }
            /// <summary>
            /// Takes one row per section, and the class does not tie DeductionAttribute to
            /// EligibleAmount, so any relation between them is up to the caller.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
            }
            /// <summary>
            /// Has the same three properties as ShortTermCapitalGainJSon but is a separate type, so
            /// a change to one does not reach the other.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            public class ShortTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            public class ScheduleGSTJSon
            {
                /// <summary>
                /// A null list leaves the TurnoverGrsRcptForGSTIN key out of the output, while an
                /// empty list is still written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }

            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                /// <summary>
                /// Each entry pairs one GSTINNo string with one whole-number amount, and nothing
                /// stops two entries from repeating the same GSTINNo.
                /// </summary>
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }

            /// <summary>
            /// All four amounts are longs with no attribute, so each is written on every
            /// serialization, zero included.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }
            /// <summary>
            /// Mixes flat amounts with three optional child objects, and only the children drop out
            /// when null, so the longs appear even when zero.
            /// </summary>
            public class PartB_TIJson
            {
                public long IncomeFromHP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }
                /// <summary>
                /// TotalTI and the other totals below are stored as set and are not rebuilt from
                /// ProfBusGain, CapGain or IncFromOS, so the caller must keep them consistent.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }

                public long IncChargeTaxSplRate111A112 { get; set; }

                /// <summary>
                /// A null DeductionsUndSchVIADtl omits the whole block, while
                /// DeductionsUnder10Aor10AA just below is a plain long that is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsUndSchVIADtlJSon DeductionsUndSchVIADtl { get; set; }
                public long DeductionsUnder10Aor10AA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long IncChargeableTaxNormalRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedTotIncSec115JB { get; set; }

            }
            public class ProfBusGainJSon
            {
                /// <summary>
                /// ProfGainSpecBus and ProfGainSpecifiedBus are two distinct keys, so each must be
                /// set on its own.
                /// </summary>
                public long ProfGainNoSpecBus { get; set; }
                public long ProfGainSpecBus { get; set; }
                public long ProfGainSpecifiedBus { get; set; }
                public long IncChrgblTaxSplRate { get; set; }
                /// <summary>
                /// TotProfBusGain is not derived from the three gains above, so it holds whatever
                /// the caller assigns.
                /// </summary>
                public long TotProfBusGain { get; set; }
            }
            public class CapGainJSon
            {
                /// <summary>
                /// ShortTerm and LongTerm are both optional, and a null one omits its block while
                /// TotalCapGains below is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }
                public long TotalCapGains { get; set; }
                public long ShortTermLongTermTotal { get; set; }
                public long CapGains30Per115BBH { get; set; }
            }
            public class ShortTermJSon
            {
                public long ShortTerm15Per { get; set; }
                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                /// <summary>
                /// TotalShortTerm is independent of the three buckets above, so setting
                /// ShortTerm15Per to 100 and ShortTerm30Per to 50 leaves it at 0 unless it is also
                /// assigned 150.
                /// </summary>
                public long TotalShortTerm { get; set; }
            }
            public class LongTermJSon
            {
                public long LongTerm10Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                /// <summary>
                /// TotalLongTerm, like the other totals, is plain storage and is not summed from
                /// LongTerm10Per, LongTerm20Per or LongTermSplRateDTAA.
                /// </summary>
                public long TotalLongTerm { get; set; }
            }
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                /// <summary>
                /// TotIncFromOS is not summed from the three source fields above it.
                /// </summary>
                public long TotIncFromOS { get; set; }
            }
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                /// <summary>
                /// TotDeductUndSchVIA is kept apart from PartBchapterVIA and PartCchapterVIA, so
                /// the caller must add those two into it.
                /// </summary>
                public long TotDeductUndSchVIA { get; set; }
            }
            public class PartB_TTIJSon
            {
                /// <summary>
                /// Each of the three children may be null and is then left out, while
                /// AssetOutsideIndiaFlg is always written, even as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                public string AssetOutsideIndiaFlg { get; set; }
            }
            public class ComputationOfTaxLiabilityJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnDeemedTIJSon TaxPayableOnDeemedTI { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                /// <summary>
                /// GrossTaxPayable, CredUs115JAATaxPaid and TaxPayableAfterCredUs115JAA are
                /// separate stored values, and no subtraction between them happens here.
                /// </summary>
                public long GrossTaxPayable { get; set; }
                public long CredUs115JAATaxPaid { get; set; }
                public long TaxPayableAfterCredUs115JAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJSon TaxRelief { get; set; }
                /// <summary>
                /// NetTaxLiability sits between the optional TaxRelief and IntrstPay blocks and is
                /// written even when both of those are null.
                /// </summary>
                public long NetTaxLiability { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJSon IntrstPay { get; set; }
                /// <summary>
                /// AggregateTaxInterestLiability is not derived from NetTaxLiability and IntrstPay,
                /// so a change to either leaves it as it was.
                /// </summary>
                public long AggregateTaxInterestLiability { get; set; }
            }
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                /// <summary>
                /// TotalTax is not computed from the tax, surcharge and cess fields above it.
                /// </summary>
                public long TotalTax { get; set; }
            }
            public class TaxPayableOnTIJSon
            {
                public long TaxAtNormalRates { get; set; }
                public long TaxAtSpecialRates { get; set; }
                public long TaxPayableOnTotInc { get; set; }
                /// <summary>
                /// Surcharge25ofSI, SurchargeOnTaxPayable and TotalSurcharge are three independent
                /// keys, so TotalSurcharge does not follow the other two.
                /// </summary>
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
            }
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                /// <summary>
                /// TotTaxRelief is stored and not added up from Section90 and Section91.
                /// </summary>
                public long TotTaxRelief { get; set; }
            }
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                /// <summary>
                /// TotalIntrstPay is not summed from the three interest amounts and
                /// LateFilingFee234F.
                /// </summary>
                public long TotalIntrstPay { get; set; }
            }
            public class TaxPaidJSon
            {
                /// <summary>
                /// TaxesPaid carries no NullValueHandling attribute, so unless the serializer
                /// settings say otherwise a null here is written as an explicit null instead of
                /// being left out.
                /// </summary>
                public TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
            }
            public class TaxesPaidJSon
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                /// <summary>
                /// TotalTaxesPaid holds only what the caller sets and is not added up from the four
                /// payment fields.
                /// </summary>
                public long TotalTaxesPaid { get; set; }
            }
            public class RefundJSon
            {
                /// <summary>
                /// RefundDue is always written, while BankAccountDtls drops out when null.
                /// </summary>
                public long RefundDue { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }
            public class BankAccountDtlsJSon
            {
                /// <summary>
                /// BankDtlsFlag is a free string, and the class does not link it to whether either
                /// bank list is present.
                /// </summary>
                public string BankDtlsFlag { get; set; }

                /// <summary>
                /// Both bank lists drop out when null, but an empty list is still written as an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AddtnlBankDetailsJSon> AddtnlBankDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }

                public class AddtnlBankDetailsJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    /// <summary>
                    /// UseForRefund is a string with no check, so nothing here enforces which
                    /// accounts, or how many, are marked for refund.
                    /// </summary>
                    public string UseForRefund { get; set; }
                }
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    /// <summary>
                    /// CountryCode is a long, unlike the other string identifiers in this class, so
                    /// leading zeros are not kept.
                    /// </summary>
                    public long CountryCode { get; set; }
                    public string IBAN { get; set; }
                }
            }
            public class ScheduleITJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                /// <summary>
                /// TotalTaxPayments is not summed from the TaxPayment list, and it is written even
                /// when that list is null and left out.
                /// </summary>
                public long TotalTaxPayments { get; set; }

                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// SrlNoOfChaln is a long, so a serial number written with leading zeros loses
                    /// them.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this method by its name pattern, ShouldSerialize plus
                    /// the property name, before writing PaymentType. A null or empty string
                    /// returns false and the key is left out, while a string of spaces is still
                    /// written. Renaming PaymentType without renaming this method turns the check
                    /// off without any error. Deserialization does not use the method.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(this.PaymentType))
                            return false;
                        else
                            return true;
                    }
                }
            }
            public class ScheduleTDS2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }

                /// <summary>
                /// Each ShouldSerialize method below is paired by name with the property it guards
                /// and only affects writing, so an incoming document can still fill every property.
                /// </summary>
                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Leaves PANofOtherPerson out when it is null or empty, so an entry with no
                    /// other-person PAN carries no key for it at all.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// Uses the same rule for AadhaarOfOtherPerson, so the two identifiers are each
                    /// left out on their own and an entry can carry either, both or neither.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// TANOfDeductor is left out when null or empty, so an entry with no deductor
                    /// set carries no TAN key.
                    /// </summary>
                    public bool ShouldSerializeTANOfDeductor()
                    {
                        if (string.IsNullOrEmpty(this.TANOfDeductor))
                            return false;
                        else
                            return true;
                    }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// Tests for not equal to zero, so 0 is left out while any other value,
                    /// negative numbers included, is written. For example 2021 is written and 0 is
                    /// dropped.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// BroughtFwdTDSAmt, GrossAmount and AmtCarriedFwd have no guard and are always
                    /// written, zero included.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// A null TaxDeductCreditDtls omits the block, and TaxDeductCreditDtlsJSon is
                    /// the same type used by TDS3onOthThanSalDtlsJSon.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
            }
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                /// <summary>
                /// TotalTDS3OnOthThanSal is plain storage, not a sum over TDS3onOthThanSalDtls, and
                /// it is written even when the list is null and left out.
                /// </summary>
                public long TotalTDS3OnOthThanSal { get; set; }
            }
            /// <summary>
            /// Shares its field names and guards with TDSOthThanSalaryDtlsJSon but adds buyer and
            /// tenant identifiers, is declared at ITRJSon level instead of inside its schedule, and
            /// holds DeductedYr as an int instead of a long.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }

                /// <summary>
                /// Omits PANofOtherPerson when null or empty, so a whitespace-only value is still
                /// written.
                /// </summary>
                public bool ShouldSerializePANofOtherPerson()
                {
                    if (string.IsNullOrEmpty(this.PANofOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfOtherPerson { get; set; }
                /// <summary>
                /// AadhaarOfOtherPerson follows the same empty-string rule, so it is checked on its
                /// own and does not depend on the PAN field above.
                /// </summary>
                public bool ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string PANOfBuyerTenant { get; set; }
                /// <summary>
                /// PANOfBuyerTenant is left out when null or empty, so a row with no buyer or
                /// tenant writes neither of the two keys.
                /// </summary>
                public bool ShouldSerializePANOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(this.PANOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfBuyerTenant { get; set; }
                /// <summary>
                /// AadhaarOfBuyerTenant is dropped when null or empty, which is the same test used
                /// for every identifier in this class.
                /// </summary>
                public bool ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Held as an int here against a long in the TDS2 class, so code copying years
                /// between the two needs a cast.
                /// </summary>
                public int DeductedYr { get; set; }
                /// <summary>
                /// Like the TDS2 version it tests for not equal to zero, so negative years are
                /// written and only 0 is omitted.
                /// </summary>
                public bool ShouldSerializeDeductedYr()
                {
                    if (this.DeductedYr != 0)
                        return true;
                    else return false;
                }
                public long BroughtFwdTDSAmt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                /// <summary>
                /// TotalSchTCS is not computed from TCSDetails and is written even when the list is
                /// null and left out.
                /// </summary>
                public long TotalSchTCS { get; set; }

                public class TCSDetailsJson
                {
                    /// <summary>
                    /// EmployerOrDeductorOrCollectDetl has no NullValueHandling attribute, so
                    /// unless the serializer settings say otherwise a null is written as an
                    /// explicit null.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        /// <summary>
                        /// TAN has no ShouldSerialize method, so an empty or null TAN is still
                        /// written, unlike PANofOtherPerson just below.
                        /// </summary>
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Returns true only for a non-empty PANofOtherPerson, so null and the
                        /// empty string both leave the key out.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (!string.IsNullOrEmpty(PANofOtherPerson))
                                return true;
                            else return false;
                        }
                    }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Tests for greater than zero, stricter than the TDS classes' not-equal-zero
                    /// test, so -1 is left out here but would be written there, and 0 is left out
                    /// in both.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr > 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// BroughtFwdTCSAmt and AmtCarriedFwd have no guard and are written every time,
                    /// zero included.
                    /// </summary>
                    public long BroughtFwdTCSAmt { get; set; }                    
                    /// <summary>
                    /// TCSCurrFYDtls and TCSClaimedThisYearDtls carry no attribute, so a null child
                    /// is written as an explicit null under default settings.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    
                    public class TCSCurrFYDtlsJson
                    {
                        /// <summary>
                        /// TCSAmtCollOthrHands here is a plain long, while the same name in
                        /// TCSClaimedThisYearDtlsJson is a nested object, so code copying between
                        /// the two cannot assign one to the other.
                        /// </summary>
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }

                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            /// <summary>
                            /// Writes TaxClaimedTCS only when above zero, so both 0 and negative
                            /// amounts are left out, and a document read back then leaves the
                            /// property at 0.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                if (this.TaxClaimedTCS > 0)
                                    return true;
                                else return false;
                            }
                            public string PANOfOthrPrsn { get; set; }
                            /// <summary>
                            /// PANOfOthrPrsn, spelled differently from PANofOtherPerson elsewhere,
                            /// is written only when non-empty.
                            /// </summary>
                            public bool ShouldSerializePANOfOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                    return true;
                                else return false;
                            }
                        }
                    }
                    public long AmtCarriedFwd { get; set; }
                }
            }
            public class PartB_ATIJson
            {
                /// <summary>
                /// HeadOfInc has no NullValueHandling attribute, so a null is written as an
                /// explicit null unless the serializer settings say otherwise.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                public long LatestTotInc { get; set; }
                public long UpdatedTotInc { get; set; }

                /// <summary>
                /// These amounts are all independent longs written even when zero, and no relation
                /// between payable, refundable and net fields is enforced here.
                /// </summary>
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
                /// ScheduleIT1 and ScheduleIT2 each drop out when null, while their inner
                /// TaxPayment wrappers and lists carry no such attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }

                public class ScheduleIT1Json
                {
                    /// <summary>
                    /// Wraps the list in one more object, so the JSON shape is ScheduleIT1, then
                    /// TaxPayment1, then TaxPayments, and not a list placed straight under
                    /// ScheduleIT1.
                    /// </summary>
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    /// <summary>
                    /// Total is not summed from the payments, and it is written even when the list
                    /// is empty.
                    /// </summary>
                    public long Total { get; set; }

                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// This list has no NullValueHandling attribute, so a null list is written
                        /// as null, not left out.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public class ScheduleIT2Json
                {
                    /// <summary>
                    /// Mirrors ScheduleIT1Json, and only the wrapper name TaxPayment2 tells the two
                    /// schedules apart in the output.
                    /// </summary>
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public long Total { get; set; }

                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Shared by both ScheduleIT1Json and ScheduleIT2Json, so any change to its
                /// properties alters the rows of both schedules.
                /// </summary>
                public class TaxPaymentsJson
                {
                    /// <summary>
                    /// slno is lowercase, so with default naming its JSON key is lowercase too,
                    /// unlike the other keys, and nothing here checks that it is unique or in
                    /// sequence.
                    /// </summary>
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is free text, so a row's date format is whatever the caller sets.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public class HeadOfIncJson
                {
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    public long Total { get; set; }
                }
            }
            public class VerificationJSon
            {
                /// <summary>
                /// A null Declaration leaves the VerificationJSon object empty in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJSon Declaration { get; set; }
            }
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
                public string Place { get; set; }
                /// <summary>
                /// Date is a plain string, so its format is not checked.
                /// </summary>
                public string Date { get; set; }
            }
            /// <summary>
            /// Has every field of ExciseCustomsVATJson plus Cess, so callers must pick the variant
            /// whose key set the target object expects.
            /// </summary>
            public class ExciseCustomsVATWithCess
            {
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }
                public long VATorSaleTax { get; set; }
                public long Cess { get; set; }
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                /// <summary>
                /// TotExciseCustomsVAT is stored and not added up from the duty and tax fields
                /// above.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }

            }
            public class ExciseCustomsVATJson
            {
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }
                public long VATorSaleTax { get; set; }
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                public long TotExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Adds CustomDuty, CounterVailDuty and SplAddDuty in front of the fields of
            /// ExciseCustomsVATJson but has no Cess, so it is not a superset of
            /// ExciseCustomsVATWithCess.
            /// </summary>
            public class ExciseCustomsVATWithCustomJson
            {
                public long CustomDuty  { get; set; }
                public long CounterVailDuty { get; set; }
                public long SplAddDuty { get; set; }
                public long UnionExciseDuty { get; set; }
                public long ServiceTax { get; set; }
                public long VATorSaleTax { get; set; }
                public long CentralGoodServiceTax { get; set; }
                public long StateGoodServiceTax { get; set; }
                public long IntegratedGoodServiceTax { get; set; }
                public long UnionTerrGoodServiceTax { get; set; }
                public long OthDutyTaxCess { get; set; }
                /// <summary>
                /// As in the two sibling classes, this total is plain storage and nothing sums the
                /// other fields into it.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }
            public class NRICgDTAAJson
            {
                /// <summary>
                /// A null NRIDTAADtls drops the key, while an empty list is written as an empty
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    /// <summary>
                    /// Country code and name are separate strings, and nothing ties one to the
                    /// other.
                    /// </summary>
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The three rates are single-precision floats holding about seven significant
                    /// digits, so a decimal rate may not come back exactly the same after a round
                    /// trip.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            public partial class UnutilizedCgJson
            {
                /// <summary>
                /// Like the other lists in these classes, a null UnutilizedCgPrvYrDtls drops its
                /// key and an empty one is written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }               
            }
        }
    }
}
