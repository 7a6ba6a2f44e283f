/*
 * Defines the nested object model that Json.NET reads and writes for one JSON return document:
 * schedules of foreign assets, accounts, trusts and income, GST turnover, income and tax
 * computation, tax payments, TDS and TCS credits, verification and an updated-income block. Every
 * type is a plain holder of auto-properties, and no property here computes, sums or validates
 * another, so totals hold whatever the caller sets. Output is shaped in two ways. Public
 * ShouldSerializeX methods, which Json.NET finds by name, drop empty strings and zero or
 * non-positive numbers, and JsonProperty attributes with NullValueHandling.Ignore drop optional
 * objects and lists that are null. Members without either are written as they stand, with nulls
 * and zeros included, under the serializer's default settings.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleFAJson
                {
                    public partial class DetailsImmovablePropertyJson
                    {
                        public string ZipCode { get; set; }

                        public string AddressOfProperty { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name, ShouldSerialize plus the
                        /// property name, and calls it before writing AddressOfProperty. A false
                        /// result leaves the key out of the JSON entirely instead of writing null
                        /// or "". If the property is renamed and this method is not, the method is
                        /// no longer matched and the filtering stops without any error.
                        /// </summary>
                        public bool ShouldSerializeAddressOfProperty()
                        {
                            // IsNullOrEmpty treats null and "" alike, so both drop the key. A
                            // string of spaces such as " " is not empty, so it is still written.
                            if (string.IsNullOrEmpty(this.AddressOfProperty))
                                return false;
                            else
                                return true;
                        }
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
                    /// No ShouldSerialize methods or null-handling attributes appear in this class,
                    /// so each property is written on every serialization. Null strings come out as
                    /// null and zero amounts as 0, unless the serializer's settings say otherwise.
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
                    /// Only IncOfferedAmt, IncOfferedSch and IncOfferedSchNo are conditional in
                    /// this class. The institution, account and balance fields are written whether
                    /// or not they are filled.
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
                        public string IncAccuredTaxFlag { get; set; }

                        /// <summary>
                        /// This amount has no ShouldSerialize method, so a zero is written as 0. A
                        /// zero IncOfferedAmt two members below is dropped instead.
                        /// </summary>
                        public long IncAccuredInAcc { get; set; }

                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// A long cannot be null, so zero is the only value that marks the amount
                        /// as absent. This means a real amount of 0 can never be emitted. Any
                        /// non-zero value is written, negatives included: -500 gives true, and 0
                        /// gives false, which omits the key.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (this.IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }

                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Returns true only for a non-empty string. Null and "" both omit
                        /// IncOfferedSch from the output.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(this.IncOfferedSch))
                                return false;
                            else
                                return true;
                        }

                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Each of the three IncOffered checks looks only at its own property.
                        /// IncOfferedSch can therefore appear while IncOfferedSchNo is left out,
                        /// and the reverse is also possible.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(this.IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }

                    }
                    /// <summary>
                    /// The country, trust, settlor and beneficiary strings and DateHeld are written
                    /// unconditionally. The income amounts and the offered-schedule fields are
                    /// written only when they are non-zero or non-empty.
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
                        /// The flag itself is always written. No code ties it to the amounts below,
                        /// so for example IncDrvFromTrust is dropped when it is 0 whatever this
                        /// flag holds.
                        /// </summary>
                        public string IncDrvTaxFlag { get; set; }


                        public long IncDrvFromTrust { get; set; }
                        /// <summary>
                        /// A non-zero IncDrvFromTrust is written and 0 is omitted. Negative values
                        /// pass the test, so they are written as well.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            if (this.IncDrvFromTrust != 0)
                                return true;
                            else
                                return false;
                        }

                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// The same zero test as in the other detail classes: 0 drops IncOfferedAmt
                        /// and any other value keeps it.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (this.IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }

                        public string IncOfferedSch { get; set; }
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            // Null or "" leaves IncOfferedSch out. Any other text, including
                            // blanks, is written.
                            if (string.IsNullOrEmpty(this.IncOfferedSch))
                                return false;
                            else
                                return true;
                        }

                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            // Null or "" leaves IncOfferedSchNo out. This decision is separate
                            // from the one for IncOfferedSch above.
                            if (string.IsNullOrEmpty(this.IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }

                    }
                    /// <summary>
                    /// Follows the same pattern as the trust class. The identity and address
                    /// strings, NatureOfInc and IncDrvTaxFlag are always written, while IncDerived
                    /// and the IncOffered* members are conditional.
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
                        /// IncDerived is written only when it is non-zero. A value of 0 is
                        /// indistinguishable from unset, because long defaults to 0.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            if (this.IncDerived != 0)
                                return true;
                            else
                                return false;
                        }

                        public string NatureOfInc { get; set; }
                        public string IncDrvTaxFlag { get; set; }

                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Returns false for 0, so a zero offered amount never reaches the JSON.
                        /// Reading JSON back in that lacks the key leaves the property at 0.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (this.IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }

                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Null and the empty string both suppress IncOfferedSch.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(this.IncOfferedSch))
                                return false;
                            else
                                return true;
                        }

                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Null and the empty string both suppress IncOfferedSchNo.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(this.IncOfferedSchNo))
                                return false;
                            else
                                return true;
                        }

                    }
                }
                /// <summary>
                /// This list carries no null-handling attribute. If it is left null it is written
                /// as null under default settings, while an empty list is written as [].
                /// </summary>
                public class ScheduleGSTJson
                {
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        public string GSTINNo { get; set; }
                        /// <summary>
                        /// The turnover is stored as a whole-number long paired with its GSTINNo
                        /// string. Nothing here checks the format of GSTINNo.
                        /// </summary>
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }
                }
                /// <summary>
                /// The income computation is held as stored numbers. The accessors derive nothing,
                /// so values such as TotalTI, GrossTotalIncome and TotalIncome are written exactly
                /// as set, whether or not they match their parts.
                /// </summary>
                public class PartB_TIJson
                {
                    public long IncomeFromHP { get; set; }
                    /// <summary>
                    /// These nested objects have no null-handling attribute, so an unset object is
                    /// written as null rather than omitted.
                    /// </summary>
                    public ProfBusGainJson ProfBusGain { get; set; }
                    public CapGainJson CapGain { get; set; }
                    public IncFromOSJson IncFromOS { get; set; }
                    public long TotalTI { get; set; }
                    public long CurrentYearLoss { get; set; }
                    public long BalanceAfterSetoffLosses { get; set; }
                    public long BroughtFwdLossesSetoff { get; set; }
                    public long GrossTotalIncome { get; set; }
                    public long IncChargeTaxSplRate111A112 { get; set; }
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                    public long DeductionsUnder10Aor10AA { get; set; }
                    public long TotalIncome { get; set; }
                    public long IncChargeableTaxSplRates { get; set; }
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    public long AggregateIncome { get; set; }
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    public long DeemedTotIncSec115JC { get; set; }
                    /// <summary>
                    /// TotProfBusGain is a stored value, not a sum of the other four properties.
                    /// </summary>
                    public class ProfBusGainJson
                    {
                        public long ProfGainNoSpecBus { get; set; }
                        public long ProfGainSpecBus { get; set; }
                        public long ProfGainSpecifiedBus { get; set; }
                        public long IncChrgblTaxSplRate { get; set; }
                        public long TotProfBusGain { get; set; }
                    }
                    /// <summary>
                    /// ShortTermLongTermTotal and TotalCapGains are set independently of ShortTerm
                    /// and LongTerm. A null ShortTerm or LongTerm is written as null.
                    /// </summary>
                    public class CapGainJson
                    {
                        public ShortTermJson ShortTerm { get; set; }
                        public LongTermJson LongTerm { get; set; }
                        public long ShortTermLongTermTotal { get; set; }
                        public long CapGains30Per115BBH { get; set; }
                        public long TotalCapGains { get; set; }
                        /// <summary>
                        /// The short-term amounts by rate category, with TotalShortTerm kept as its
                        /// own stored field.
                        /// </summary>
                        public class ShortTermJson
                        {
                            public long ShortTerm15Per { get; set; }
                            public long ShortTerm30Per { get; set; }
                            public long ShortTermAppRate { get; set; }
                            public long ShortTermSplRateDTAA { get; set; }
                            public long TotalShortTerm { get; set; }
                        }
                        /// <summary>
                        /// The long-term counterpart of ShortTermJson. TotalLongTerm is likewise
                        /// not derived from its siblings.
                        /// </summary>
                        public class LongTermJson
                        {
                            public long LongTerm10Per { get; set; }
                            public long LongTerm20Per { get; set; }
                            public long LongTermSplRateDTAA { get; set; }
                            public long TotalLongTerm { get; set; }
                        }
                    }
                    /// <summary>
                    /// TotIncFromOS is stored and is not summed from the other three members.
                    /// </summary>
                    public class IncFromOSJson
                    {
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        public long TotIncFromOS { get; set; }
                    }
                    /// <summary>
                    /// TotDeductUndSchVIA is stored rather than calculated from PartBchapterVIA and
                    /// PartCchapterVIA.
                    /// </summary>
                    public class DeductionsUndSchVIADtlJson
                    {
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }
                }
                /// <summary>
                /// The tax-liability, tax-paid and refund objects are written even when null,
                /// because none of them carries a null-handling attribute here.
                /// </summary>
                public class PartB_TTIJson
                {
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public TaxPaidJson TaxPaid { get; set; }
                    public RefundJSon Refund { get; set; }
                    /// <summary>
                    /// A plain string flag with no ShouldSerialize method, so a null value is still
                    /// written as null.
                    /// </summary>
                    public string AssetOutsideIndiaFlg { get; set; }


                    /// <summary>
                    /// GrossTaxPay and TaxRelief are the only members of this class dropped when
                    /// null. TaxPayableOnDeemedTI, TaxPayableOnTI and IntrstPay are written as null
                    /// when unset. The long totals are always written, zeros included.
                    /// </summary>
                    public class ComputationOfTaxLiabilityJson
                    {
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                        public long GrossTaxPayable { get; set; }

                        /// <summary>
                        /// NullValueHandling.Ignore on this property overrides the serializer
                        /// default for this member alone. A null GrossTaxPay removes the key. An
                        /// empty new instance is still written, as
                        /// {"TaxInc17":0,"TaxDeferred17":0}, because only null is ignored.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }

                        /// <summary>
                        /// Same rule as GrossTaxPay: a null TaxRelief is omitted, and a TaxRelief
                        /// holding zeros is written in full.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        public long NetTaxLiability { get; set; }
                        public IntrstPayJson IntrstPay { get; set; }
                        public long AggregateTaxInterestLiability { get; set; }
                        /// <summary>
                        /// The tax on deemed income, surcharge and cess. TotalTax is stored, not
                        /// computed from the other three.
                        /// </summary>
                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }
                        }
                        /// <summary>
                        /// The pre-marginal and final surcharge pairs are separate stored values.
                        /// No code applies marginal relief or links them together.
                        /// </summary>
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
                        /// TotTaxRelief is a stored field and is not derived from Section90 plus
                        /// Section91.
                        /// </summary>
                        public class TaxReliefJson
                        {
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }
                        }
                        /// <summary>
                        /// The interest amounts and the late fee, with TotalIntrstPay held as a
                        /// separate value that no code recalculates.
                        /// </summary>
                        public class IntrstPayJson
                        {
                            public long IntrstPayUs234A { get; set; }
                            public long IntrstPayUs234B { get; set; }
                            public long IntrstPayUs234C { get; set; }
                            public long LateFilingFee234F { get; set; }
                            public long TotalIntrstPay { get; set; }
                        }
                        /// <summary>
                        /// This object is only sent when GrossTaxPay is non-null, as set by the
                        /// attribute on that property.
                        /// </summary>
                        public class GrossTaxPayJSon
                        {
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }
                    }
                    /// <summary>
                    /// BalTaxPayable is written as set. It is not computed from TaxesPaid.
                    /// </summary>
                    public class TaxPaidJson
                    {
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public long BalTaxPayable { get; set; }
                        /// <summary>
                        /// TotalTaxesPaid is stored independently of AdvanceTax, TDS, TCS and
                        /// SelfAssessmentTax.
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
                    /// RefundDue is always written, 0 included. The bank details block appears only
                    /// when BankAccountDtls is non-null.
                    /// </summary>
                    public class RefundJSon
                    {
                        public long RefundDue { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }
                        public class BankAccountDtlsJson
                        {
                            public string BankDtlsFlag { get; set; }
                            /// <summary>
                            /// Ignore drops only a null list. An empty list is still written as [],
                            /// so leave the property null to omit the key.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            /// <summary>
                            /// Same rule as AddtnlBankDetails: null removes ForeignBankDetails, and
                            /// an empty list serialises as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                            /// <summary>
                            /// All fields are strings written as given. UseForRefund carries no
                            /// boolean conversion, so its text is passed through unchanged.
                            /// </summary>
                            public class AddtnlBankDetailsJson
                            {
                                public string IFSCCode { get; set; }

                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string UseForRefund { get; set; }
                            }
                            /// <summary>
                            /// SWIFTCode, CountryCode and IBAN are plain strings. Nothing here
                            /// checks their format.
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
                /// TaxPayment is omitted when null, but TotalTaxPayments has no such handling. A
                /// return with no payments therefore still carries "TotalTaxPayments": 0.
                /// </summary>
                public class ScheduleITJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public long TotalTaxPayments { get; set; }
                    public class TaxPaymentJson
                    {
                        public string BSRCode { get; set; }
                        /// <summary>
                        /// The deposit date is a string, so it is written and read back as text
                        /// with no date parsing or reformatting.
                        /// </summary>
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                        public string PaymentType { get; set; }
                        /// <summary>
                        /// Null or an empty PaymentType removes that key from the single payment
                        /// entry. The other payment fields are still written.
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
                /// <summary>
                /// A null TDSOthThanSalaryDtls list is omitted, while TotalTDSonOthThanSals is
                /// always written.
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
                        /// PANofOtherPerson and AadhaarOfOtherPerson below are filtered
                        /// independently, so either, both or neither may appear.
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
                        /// Empty or null Aadhaar text omits the key. Nothing here requires one of
                        /// the PAN or Aadhaar fields to be present.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string TANOfDeductor { get; set; }

                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// DeductedYr is dropped only when it is 0. A negative value such as -1
                        /// passes != 0 and is written, unlike the int DeductedYr in the TCS class.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (this.DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// In this class BroughtFwdTDSAmt has no ShouldSerialize method, so a zero
                        /// is written as 0. The TDS3 class drops the same field when it is zero.
                        /// </summary>
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// This member has no null-handling attribute, so an unset value is written
                        /// as null.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// A GrossAmount of 0 omits the key. Any other value, negatives included,
                        /// is written.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            if (this.GrossAmount != 0)
                                return true;
                            else
                                return false;
                        }

                        public string HeadOfIncome { get; set; }
                        /// <summary>
                        /// Null or an empty HeadOfIncome removes the key. Blank spaces are kept.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(this.HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AmtCarriedFwd is unconditional and appears even when it is 0.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                }
                /// <summary>
                /// This list lacks the Ignore attribute that ScheduleTDS2Json puts on its list, so
                /// a null TDS3onOthThanSalDtls is written as null instead of being dropped.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public long TotalTDS3OnOthThanSal { get; set; }
                    public class TDS3onOthThanSalDtlsJson
                    {
                        public string TDSCreditName { get; set; }

                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// The same null-or-empty test as in ScheduleTDS2Json, applied to this
                        /// class's own PANofOtherPerson.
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
                        /// Null or "" omits AadhaarOfOtherPerson. It does not depend on whether the
                        /// PAN above was written.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// PANOfBuyerTenant has no ShouldSerialize method, so a null value is still
                        /// written. Only AadhaarOfBuyerTenant, just below, is filtered.
                        /// </summary>
                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        /// <summary>
                        /// Returns false for null or "", which drops AadhaarOfBuyerTenant while
                        /// PANOfBuyerTenant is kept.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfBuyerTenant()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
                                return false;
                            else
                                return true;
                        }

                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// Zero is dropped and any other value, including negatives, is written.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (this.DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }

                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// Unlike ScheduleTDS2Json, a zero BroughtFwdTDSAmt is omitted here. With 0
                        /// the key is absent, and with 1200 it is written as 1200.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt()
                        {
                            if (this.BroughtFwdTDSAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// This member has no null-handling attribute, so it is written as null
                        /// when unset.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// GrossAmount follows the same zero test: 0 omits it.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            if (this.GrossAmount != 0)
                                return true;
                            else
                                return false;
                        }

                        public string HeadOfIncome { get; set; }
                        /// <summary>
                        /// Null or empty HeadOfIncome removes the key from this entry.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(this.HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Written on every serialization, a zero value included.
                        /// </summary>
                        public long AmtCarriedFwd { get; set; }
                    }
                }
                /// <summary>
                /// TCSDetails is dropped when null, but TotalSchTCS is always emitted.
                /// </summary>
                public class ScheduleTCSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public long TotalSchTCS { get; set; }
                    public class TCSDetailsJson
                    {
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                        /// <summary>
                        /// DeductedYr here is an int tested with &gt; 0, not != 0. A value of -1 is
                        /// therefore omitted here, while the long DeductedYr in the TDS classes
                        /// would write it.
                        /// </summary>
                        public int DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (this.DeductedYr > 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// BroughtFwdTCSAmt and AmtCarriedFwd have no ShouldSerialize method, so
                        /// zeros are written as 0.
                        /// </summary>
                        public long BroughtFwdTCSAmt { get; set; }
                        public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                        public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                        public long AmtCarriedFwd { get; set; }
                        /// <summary>
                        /// TCSCreditName and TAN are always written. Only PANofOtherPerson is
                        /// conditional.
                        /// </summary>
                        public class EmployerOrDeductorOrCollectDetlJson
                        {
                            public string TCSCreditName { get; set; }
                            public string TAN { get; set; }
                            public string PANofOtherPerson { get; set; }
                            /// <summary>
                            /// Null or "" leaves PANofOtherPerson out of the collector details.
                            /// </summary>
                            public bool ShouldSerializePANofOtherPerson()
                            {
                                if (string.IsNullOrEmpty(this.PANofOtherPerson))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        /// <summary>
                        /// Here TCSAmtCollOthrHands is a plain long. The class below reuses the
                        /// same property name for a nested object, so the same JSON key carries a
                        /// number in one place and an object in the other.
                        /// </summary>
                        public class TCSCurrFYDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }
                            public long TCSAmtCollOthrHands { get; set; }
                        }

                        /// <summary>
                        /// TCSAmtCollOthrHands here is an object holding TaxClaimedTCS and
                        /// PANOfOthrPrsn. When null it is written as null, since it has no
                        /// null-handling attribute.
                        /// </summary>
                        public class TCSClaimedThisYearDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }

                            public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                            public class TCSAmtCollOthrHandsJson
                            {
                                public long TaxClaimedTCS { get; set; }

                                public string PANOfOthrPrsn { get; set; }
                                /// <summary>
                                /// The test is written in negated form but gives the same result as
                                /// the other string checks: any non-empty PANOfOthrPrsn is written,
                                /// and null or "" is dropped.
                                /// </summary>
                                public bool ShouldSerializePANOfOthrPrsn()
                                {
                                    if (!string.IsNullOrEmpty(this.PANOfOthrPrsn))
                                        return true;
                                    else
                                        return false;
                                }
                            }
                        }
                    }
                }
                /// <summary>
                /// Declaration has no null-handling attribute and is written as null when unset.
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
                        /// Date is a string, so the declaration date passes through as text with no
                        /// parsing or format check.
                        /// </summary>
                        public string Date { get; set; }
                    }
                }
                public partial class PartB_ATIJson
                {
                    /// <summary>
                    /// HeadOfInc has no null-handling attribute, so an unset value serialises as
                    /// null.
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
                    /// <summary>
                    /// NetPayable and the aggregate amounts around it are plain auto-properties.
                    /// Their accessors compute nothing from the other fields.
                    /// </summary>
                    public long NetPayable { get; set; }
                    public long TaxUS140B { get; set; }
                    public long TaxDue10_11 { get; set; }
                    /// <summary>
                    /// ScheduleIT1 is left out of the JSON when null, while the numeric fields of
                    /// this class are written even at 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT1Json ScheduleIT1 { get; set; }
                    /// <summary>
                    /// Same rule as ScheduleIT1: a null ScheduleIT2 removes the key, and a non-null
                    /// instance is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT2Json ScheduleIT2 { get; set; }
                    /// <summary>
                    /// TaxPayment1 has no null-handling attribute, so a null TaxPayment1 inside a
                    /// present ScheduleIT1 is written as null. Total is always written.
                    /// </summary>
                    public class ScheduleIT1Json
                    {
                        public TaxPayment1Json TaxPayment1 { get; set; }
                        public long Total { get; set; }
                        public class TaxPayment1Json
                        {
                            /// <summary>
                            /// This list has no Ignore attribute. A null TaxPayments is written as
                            /// null, and an empty one as [].
                            /// </summary>
                            public List<TaxPaymentsJson> TaxPayments { get; set; }
                        }
                    }
                }
            }
        }
    }
}
