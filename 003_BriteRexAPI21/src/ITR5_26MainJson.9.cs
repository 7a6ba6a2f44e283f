/*
 * Holds a slice of the object model for an ITR5 return that Json.NET writes to and reads from
 * JSON, one nested class per JSON object and one property per key. It covers the Schedule FA
 * foreign-asset rows, Schedule GST turnover, the Part B income and tax computation blocks, and the
 * tax-payment, TDS and TCS schedules. With default settings, a plain property is always written: a
 * null string or object as null, and an unset long as 0. Two mechanisms shape the output instead.
 * Public ShouldSerializeX methods drop empty strings or zero amounts, and NullValueHandling.Ignore
 * drops null objects and lists. Neither affects reading, where an absent key leaves the property
 * at null or 0.
 */
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleFAJson
                {
                    public partial class DtlsForeignEquityDebtInterestJson
                    {
                        /// <summary>
                        /// Nothing in this class suppresses these totals, so each is written even
                        /// when it is 0.
                        /// </summary>
                        public long ClosingBalance { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }
                        public long TotGrossProceeds { get; set; }
                    }

                    /// <summary>
                    /// No member here has a ShouldSerialize method or an ignore attribute, so every
                    /// key appears in the output. Unset strings are written as null and unset
                    /// amounts as 0.
                    /// </summary>
                    public class DtlsForeignCashValueInsuranceJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// The date is kept as a plain string and is not parsed or checked here, so
                        /// its format is whatever the caller supplies.
                        /// </summary>
                        public string ContractDate { get; set; }
                        /// <summary>
                        /// Amounts throughout this model are long, so they hold whole units only;
                        /// any fraction has to be rounded before it is assigned.
                        /// </summary>
                        public long CashValOrSurrenderVal { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }
                    }

                    /// <summary>
                    /// One row of foreign financial interest. NatureOfEntity is the only key that
                    /// can be left out of the output.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        /// <summary>
                        /// Json.NET finds this public method by its name pattern ShouldSerialize
                        /// plus the property name, and skips the property when it returns false.
                        /// With null or "", the NatureOfEntity key is omitted entirely. With " " (a
                        /// single space) the key is still written, because IsNullOrEmpty does not
                        /// treat whitespace as empty.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity() { if (string.IsNullOrEmpty(NatureOfEntity)) return false; else return true; }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string NatureOfInt { get; set; }
                        /// <summary>
                        /// Kept as text like ContractDate; no conversion to a date type happens
                        /// here.
                        /// </summary>
                        public string DateHeld { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncFromInt { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }

                    /// <summary>
                    /// One row of foreign immovable property. Only AddressOfProperty can be
                    /// omitted; every other key is always written.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string AddressOfProperty { get; set; }
                        /// <summary>
                        /// Same rule as NatureOfEntity above. A null or empty address drops the
                        /// key, while any other string, including whitespace, is written.
                        /// </summary>
                        public bool ShouldSerializeAddressOfProperty() { if (string.IsNullOrEmpty(AddressOfProperty)) return false; else return true; }
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncDrvProperty { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }

                    /// <summary>
                    /// No member here can be omitted, so a row with only a country filled in still
                    /// writes all twelve keys, as nulls and zeros.
                    /// </summary>
                    public class DetailsOthAssetsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfAsset { get; set; }
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncDrvAsset { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }

                    /// <summary>
                    /// One account with signing authority. Only the three "offered" fields after
                    /// IncAccuredInAcc can be dropped, and each is checked separately.
                    /// </summary>
                    public class DetailsOfAccntsHvngSigningAuthJson
                    {
                        public string NameOfInstitution { get; set; }
                        public string AddressOfInstitution { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameMentionedInAccnt { get; set; }
                        public string InstitutionAccountNumber { get; set; }
                        public long PeakBalanceOrInvestment { get; set; }
                        /// <summary>
                        /// The flag is a free string. Nothing here links its value to whether the
                        /// offered amount, schedule or schedule number are filled.
                        /// </summary>
                        public string IncAccuredTaxFlag { get; set; }
                        /// <summary>
                        /// Unlike IncOfferedAmt below, this amount has no ShouldSerialize method,
                        /// so 0 is written as 0.
                        /// </summary>
                        public long IncAccuredInAcc { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// The test is != 0, not &gt; 0. An amount of 0 drops the key, while -5 or
                        /// 1200 are written. On reading, an absent key leaves the property at 0.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// A null or empty schedule drops the key. The schedule number is judged on
                        /// its own, so one key can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch() { if (string.IsNullOrEmpty(IncOfferedSch)) return false; else return true; }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo() { if (string.IsNullOrEmpty(IncOfferedSchNo)) return false; else return true; }
                    }

                    /// <summary>
                    /// One trust outside India where the filer is a trustee. The name and address
                    /// keys are always written; only the four income fields can be omitted.
                    /// </summary>
                    public class DetailsOfTrustOutIndiaTrusteeJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameOfTrust { get; set; }
                        public string AddressOfTrust { get; set; }
                        public string NameOfOtherTrustees { get; set; }
                        public string AddressOfOtherTrustees { get; set; }
                        public string NameOfSettlor { get; set; }
                        public string AddressOfSettlor { get; set; }
                        public string NameOfBeneficiaries { get; set; }
                        public string AddressOfBeneficiaries { get; set; }
                        public string DateHeld { get; set; }
                        /// <summary>
                        /// The flag is not consulted by the ShouldSerialize methods below; they
                        /// look only at the amount or string each one guards.
                        /// </summary>
                        public string IncDrvTaxFlag { get; set; }
                        public long IncDrvFromTrust { get; set; }
                        /// <summary>
                        /// Zero drops the key and any nonzero value, negative included, is written.
                        /// For example, IncDrvFromTrust = 0 with IncOfferedAmt = 500 gives output
                        /// with IncOfferedAmt and no IncDrvFromTrust key.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust() { if (IncDrvFromTrust != 0) return true; else return false; }
                        public long IncOfferedAmt { get; set; }
                        public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                        public string IncOfferedSch { get; set; }
                        public bool ShouldSerializeIncOfferedSch() { if (string.IsNullOrEmpty(IncOfferedSch)) return false; else return true; }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo() { if (string.IsNullOrEmpty(IncOfferedSchNo)) return false; else return true; }
                    }

                    /// <summary>
                    /// One source of other income outside India. It follows the same rule as the
                    /// trustee row: the derived and offered amounts are dropped at 0, and the
                    /// schedule strings are dropped when null or empty.
                    /// </summary>
                    public class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NameOfPerson { get; set; }
                        public string AddressOfPerson { get; set; }
                        public long IncDerived { get; set; }
                        /// <summary>
                        /// IncDerived is omitted only when exactly 0, so a negative amount still
                        /// reaches the output.
                        /// </summary>
                        public bool ShouldSerializeIncDerived() { if (IncDerived != 0) return true; else return false; }
                        public string NatureOfInc { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncOfferedAmt { get; set; }
                        public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                        public string IncOfferedSch { get; set; }
                        public bool ShouldSerializeIncOfferedSch() { if (string.IsNullOrEmpty(IncOfferedSch)) return false; else return true; }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo() { if (string.IsNullOrEmpty(IncOfferedSchNo)) return false; else return true; }
                    }
                }

                /// <summary>
                /// GST turnover, one entry per GSTIN.
                /// </summary>
                public class ScheduleGSTJson
                {
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        public string GSTINNo { get; set; }
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }
                    /// <summary>
                    /// This list has no ignore attribute, so a null list is written as null and an
                    /// empty list as []. A caller that wants the key absent has to avoid this
                    /// property in some other way.
                    /// </summary>
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                }

                /// <summary>
                /// Part B total-income computation. Every total here is a stored value, and no code
                /// in this class adds up its parts. Whoever fills it must keep, for example,
                /// TotProfBusGain consistent with the three business figures and
                /// IncChrgblTaxSplRate.
                /// </summary>
                public class PartB_TIJson
                {
                    public long IncomeFromHP { get; set; }
                    public class ProfBusGainJson
                    {
                        public long ProfGainNoSpecBus { get; set; }
                        public long ProfGainSpecBus { get; set; }
                        public long ProfGainSpecifiedBus { get; set; }
                        public long IncChrgblTaxSplRate { get; set; }
                        public long TotProfBusGain { get; set; }
                    }
                    /// <summary>
                    /// A null ProfBusGain is written as "ProfBusGain": null, because this object
                    /// carries no NullValueHandling attribute. The same holds for CapGain,
                    /// IncFromOS and DeductionsUndSchVIADtl.
                    /// </summary>
                    public ProfBusGainJson ProfBusGain { get; set; }
                    public class CapGainJson
                    {
                        public class ShortTermJson
                        {
                            public long ShortTerm30Per { get; set; }
                            public long ShortTerm20Per { get; set; }
                            public long ShortTermAppRate { get; set; }
                            public long ShortTermSplRateDTAA { get; set; }
                            /// <summary>
                            /// Stored, not derived. It has to be set to the sum the caller intends,
                            /// because nothing here recomputes it from the four short-term fields.
                            /// </summary>
                            public long TotalShortTerm { get; set; }
                        }
                        public ShortTermJson ShortTerm { get; set; }
                        public class LongTermJson
                        {
                            /// <summary>
                            /// Property names map straight to JSON keys, so renaming this
                            /// (underscore included) changes the key in the output.
                            /// </summary>
                            public long LongTerm12_5Per { get; set; }
                            public long LongTermSplRateDTAA { get; set; }
                            public long TotalLongTerm { get; set; }
                        }
                        public LongTermJson LongTerm { get; set; }
                        /// <summary>
                        /// Stored like the other totals; nothing here ties it to TotalShortTerm or
                        /// TotalLongTerm.
                        /// </summary>
                        public long ShortTermLongTermTotal { get; set; }
                        public long CapGains30Per115BBH { get; set; }
                        public long TotalCapGains { get; set; }
                    }
                    public CapGainJson CapGain { get; set; }
                    public class IncFromOSJson
                    {
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        public long TotIncFromOS { get; set; }
                    }
                    public IncFromOSJson IncFromOS { get; set; }
                    /// <summary>
                    /// The chain that follows, from TotalTI through loss set-off, GrossTotalIncome,
                    /// deductions and TotalIncome, is only a set of stored figures. Their
                    /// arithmetic relationship is not enforced here.
                    /// </summary>
                    public long TotalTI { get; set; }
                    public long CurrentYearLoss { get; set; }
                    public long BalanceAfterSetoffLosses { get; set; }
                    public long BroughtFwdLossesSetoff { get; set; }
                    public long GrossTotalIncome { get; set; }
                    public long IncChargeTaxSplRate111A112 { get; set; }
                    public class DeductionsUndSchVIADtlJson
                    {
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                    public long DeductionsUnder10Aor10AA { get; set; }
                    public long TotalIncome { get; set; }

                    /// <summary>
                    /// These five values follow TotalIncome and are always written, with 0 when
                    /// unset.
                    /// </summary>
                    public long IncChargeableTaxSplRates { get; set; }
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    public long AggregateIncome { get; set; }
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    public long DeemedTotIncSec115JC { get; set; }
                }

                /// <summary>
                /// Part B tax computation. It holds the tax liability, taxes paid, refund details
                /// and a flag, all nested under this object in the JSON.
                /// </summary>
                public class PartB_TTIJson
                {
                    public class ComputationOfTaxLiabilityJson
                    {
                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }
                        }
                        /// <summary>
                        /// Written as null when unset, since this object has no ignore attribute.
                        /// </summary>
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }

                        public class TaxPayableOnTIJson
                        {
                            public long TaxAtNormalRates { get; set; }
                            public long TaxAtSpecialRates { get; set; }
                            public long RebateOnAgriInc { get; set; }
                            public long TaxPayableOnTotInc { get; set; }
                            public long Surcharge25ofSI { get; set; }
                            public long SurchargeOnTaxPayable { get; set; }
                            public long Surcharge25ofSIBeforeMarginal { get; set; }
                            public long SurchargeOnTaxPayableBeforeMarginal { get; set; }
                            public long TotalSurcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long GrossTaxLiability { get; set; }
                        }
                        /// <summary>
                        /// Unlike GrossTaxPay and TaxRelief below, a null TaxPayableOnTI still
                        /// produces the key with a null value.
                        /// </summary>
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }

                        public long GrossTaxPayable { get; set; }
                        public class GrossTaxPayJSon
                        {
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }

                        /// <summary>
                        /// With NullValueHandling.Ignore, a null GrossTaxPay leaves the key out of
                        /// the output entirely. Once an instance is assigned, both of its amounts
                        /// are written even when 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        /// <summary>
                        /// Plain long, so it is written as 0 when nothing is credited.
                        /// </summary>
                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }
                        public class TaxReliefJson
                        {
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }
                        }
                        /// <summary>
                        /// A null TaxRelief omits the key. An assigned one writes Section90,
                        /// Section91 and TotTaxRelief, and the total is not derived from the other
                        /// two.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        /// <summary>
                        /// Stored as given; no code here subtracts relief or credit to reach it.
                        /// </summary>
                        public long NetTaxLiability { get; set; }
                        public class IntrstPayJson
                        {
                            public long IntrstPayUs234A { get; set; }
                            public long IntrstPayUs234B { get; set; }
                            public long IntrstPayUs234C { get; set; }
                            public long LateFilingFee234F { get; set; }
                            public long FeeFurnish234I { get; set; }
                            /// <summary>
                            /// Stored total of the interest and fee fields above; it is not
                            /// computed in this class.
                            /// </summary>
                            public long TotalIntrstPay { get; set; }
                        }
                        public IntrstPayJson IntrstPay { get; set; }
                        /// <summary>
                        /// Always written, and not derived from NetTaxLiability or IntrstPay here.
                        /// </summary>
                        public long AggregateTaxInterestLiability { get; set; }
                    }
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                    public class TaxPaidJson
                    {
                        public class TaxesPaidJson
                        {
                            public long AdvanceTax { get; set; }
                            public long TDS { get; set; }
                            public long TCS { get; set; }
                            public long SelfAssessmentTax { get; set; }
                            /// <summary>
                            /// A stored sum of the four payment kinds, kept consistent only by the
                            /// caller.
                            /// </summary>
                            public long TotalTaxesPaid { get; set; }
                        }
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public long BalTaxPayable { get; set; }
                        public long NetTaxPayable115TD { get; set; }
                        public long TaxPayable115TD { get; set; }
                        /// <summary>
                        /// Always written, with 0 when unset.
                        /// </summary>
                        public long NetRefundAdjust { get; set; }
                    }
                    public TaxPaidJson TaxPaid { get; set; }

                    /// <summary>
                    /// The refund amount is always written. The bank details object is dropped when
                    /// null.
                    /// </summary>
                    public class RefundJSon
                    {
                        public long RefundDue { get; set; }
                        public class BankAccountDtlsJson
                        {
                            /// <summary>
                            /// A string flag; nothing here checks it against whether either bank
                            /// list is filled.
                            /// </summary>
                            public string BankDtlsFlag { get; set; }
                            public class AddtnlBankDetailsJson
                            {
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string UseForRefund { get; set; }
                                public string AccountType { get; set; }
                            }
                            /// <summary>
                            /// A null list omits AddtnlBankDetails. An empty list is still written
                            /// as [], because the attribute tests only for null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            public class ForeignBankDetailsJson
                            {
                                public string SWIFTCode { get; set; }
                                public string BankName { get; set; }
                                public string CountryCode { get; set; }
                                public string IBAN { get; set; }
                            }
                            /// <summary>
                            /// Same null rule as AddtnlBankDetails. An empty list still appears as
                            /// [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                        }
                        /// <summary>
                        /// When BankAccountDtls is null the whole key is dropped, and with it both
                        /// nested lists.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }
                    }

                    /// <summary>
                    /// No ignore attribute here, so a null Refund is written as "Refund": null,
                    /// even though its inner bank details would have been dropped.
                    /// </summary>
                    public RefundJSon Refund { get; set; }
                    /// <summary>
                    /// The flag is a free string and is always written.
                    /// </summary>
                    public string AssetOutsideIndiaFlg { get; set; }
                }

                public partial class VerificationJson
                {
                    /// <summary>
                    /// Written as null when no declaration is assigned, since nothing suppresses
                    /// this property.
                    /// </summary>
                    public DeclarationJSon Declaration { get; set; }
                }

                /// <summary>
                /// Tax payments, one entry per payment row, plus a stored total.
                /// </summary>
                public class ScheduleITJson
                {
                    public class TaxPaymentJson
                    {
                        public string BSRCode { get; set; }
                        /// <summary>
                        /// Kept as text and never parsed here, like the other date fields in this
                        /// model.
                        /// </summary>
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                        public string PaymentType { get; set; }
                        /// <summary>
                        /// A null or empty PaymentType drops the key, so rows can differ in which
                        /// keys they carry.
                        /// </summary>
                        public bool ShouldSerializePaymentType() { if (string.IsNullOrEmpty(PaymentType)) return false; else return true; }
                    }
                    /// <summary>
                    /// A null list omits the key; an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    /// <summary>
                    /// Not computed from the TaxPayment list; a caller must keep it equal to the
                    /// sum of Amt, for example 3 rows of 1000 giving 3000.
                    /// </summary>
                    public long TotalTaxPayments { get; set; }
                }

                /// <summary>
                /// TDS other than salary. Each row can drop several empty or zero keys on its own,
                /// so rows in one list may have different key sets.
                /// </summary>
                public class ScheduleTDS2Json
                {
                    public class TDSOthThanSalaryDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Same null-or-empty rule as the other string checks, applied to the PAN
                        /// and Aadhaar keys independently.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                        public string TANOfDeductor { get; set; }
                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// DeductedYr is dropped only at exactly 0. Any other value, negative
                        /// included, is written, unlike the &gt; 0 test used in the TCS schedule.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                        /// <summary>
                        /// No ShouldSerialize method here, so 0 is written, whereas Schedule TDS3
                        /// drops this key at 0.
                        /// </summary>
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// Has no ignore attribute, so a null value is written as null.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// Zero drops GrossAmount; AmtCarriedFwd below is always written, even at
                        /// 0.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                        public string HeadOfIncome { get; set; }
                        public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                        public long AmtCarriedFwd { get; set; }
                        public string TDSSection { get; set; }
                        public bool ShouldSerializeTDSSection() { if (string.IsNullOrEmpty(TDSSection)) return false; else return true; }
                    }
                    /// <summary>
                    /// A null list omits TDSOthThanSalaryDtls; an empty list is still written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                    /// <summary>
                    /// Stored total, not summed from the list here.
                    /// </summary>
                    public long TotalTDSonOthThanSals { get; set; }
                }

                /// <summary>
                /// A TDS schedule shaped like Schedule TDS2 but with buyer or tenant identifiers.
                /// It also has a zero check on the brought-forward amount.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public class TDS3onOthThanSalDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                        /// <summary>
                        /// PANOfBuyerTenant has no ShouldSerialize method, so it is written even
                        /// when null. The Aadhaar field next to it is dropped when empty.
                        /// </summary>
                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        public bool ShouldSerializeAadhaarOfBuyerTenant() { if (string.IsNullOrEmpty(AadhaarOfBuyerTenant)) return false; else return true; }
                        public long DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// Unlike the TDS2 row, a brought-forward amount of 0 is omitted here.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                        public string HeadOfIncome { get; set; }
                        public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                        public long AmtCarriedFwd { get; set; }
                        public string TDSSection { get; set; }
                        public bool ShouldSerializeTDSSection() { if (string.IsNullOrEmpty(TDSSection)) return false; else return true; }
                    }
                    /// <summary>
                    /// Without an ignore attribute, a null list is written as
                    /// "TDS3onOthThanSalDtls": null rather than being left out as the TDS2 list
                    /// would be.
                    /// </summary>
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    /// <summary>
                    /// Stored, not summed from the rows.
                    /// </summary>
                    public long TotalTDS3OnOthThanSal { get; set; }
                }

                /// <summary>
                /// TCS entries, each with its collector, the current-year amounts, the claimed
                /// amounts and the amount carried forward.
                /// </summary>
                public class ScheduleTCSJson
                {
                    public class TCSDetailsJson
                    {
                        public class EmployerOrDeductorOrCollectDetlJson
                        {
                            public string TCSCreditName { get; set; }
                            public string TAN { get; set; }
                            public string PANofOtherPerson { get; set; }
                            public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                        }
                        /// <summary>
                        /// Always written, null included. Inside it, only PANofOtherPerson can be
                        /// dropped.
                        /// </summary>
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                        /// <summary>
                        /// This year is an int, unlike the long used for DeductedYr in the TDS
                        /// schedules.
                        /// </summary>
                        public int DeductedYr { get; set; }
                        /// <summary>
                        /// The test is &gt; 0, so both 0 and negative values drop the key. For
                        /// example, -1 is omitted here but would be written by the TDS2 or TDS3
                        /// check (!= 0).
                        /// </summary>
                        public bool ShouldSerializeDeductedYr() { if (DeductedYr > 0) return true; else return false; }
                        public long BroughtFwdTCSAmt { get; set; }
                        public class TCSCurrFYDtlsJson
                        {
                            /// <summary>
                            /// The key TCSAmtCollOthrHands appears here as a number, and inside
                            /// TCSClaimedThisYearDtls as an object. The same name has a different
                            /// JSON shape depending on the parent.
                            /// </summary>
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
                                public string PANOfOthrPrsn { get; set; }
                                /// <summary>
                                /// Written in the inverted form but the same rule: only a non-null,
                                /// non-empty PAN is written.
                                /// </summary>
                                public bool ShouldSerializePANOfOthrPrsn() { if (!string.IsNullOrEmpty(PANOfOthrPrsn)) return true; else return false; }
                            }
                            /// <summary>
                            /// A null value here is written as null; only the PAN inside the object
                            /// can be omitted.
                            /// </summary>
                            public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        }
                        public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                        /// <summary>
                        /// Always written, with 0 when unset.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                    /// <summary>
                    /// A null list omits TCSDetails; an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    /// <summary>
                    /// Stored total, and nothing in this class sums it from the TCSDetails rows.
                    /// </summary>
                    public long TotalSchTCS { get; set; }
                }
            }
        }
    }
}
