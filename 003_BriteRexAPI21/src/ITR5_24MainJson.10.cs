/*
 * Declares plain data classes that Newtonsoft.Json writes to, or fills from, nested return JSON:
 * capital gains and other-source income, tax liability, taxes paid, refund and bank details, tax
 * payments, TDS and TCS schedules, verification, addresses and several detail lists. No member
 * computes anything, so every total is a settable property that whatever fills these objects must
 * keep consistent with its parts. Two Json.NET mechanisms decide which keys appear.
 * NullValueHandling.Ignore drops a property whose value is null. Public ShouldSerializeX methods,
 * which Json.NET finds by name and calls before writing property X, drop keys whose value is zero,
 * or a null or empty string. No property carries a name attribute, so each JSON key is the
 * property name exactly as spelled.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartB_TIJson
                {
                    public partial class CapGainJson
                    {
                        /// <summary>
                        /// Has no attribute of its own, so a null LongTerm is written as JSON null
                        /// under default serializer settings instead of being left out.
                        /// </summary>
                        public LongTermJson LongTerm { get; set; }
                        /// <summary>
                        /// These long totals default to 0 and are written on every serialization,
                        /// because no ShouldSerialize method or attribute applies to them.
                        /// </summary>
                        public long ShortTermLongTermTotal { get; set; }
                        public long CapGains30Per115BBH { get; set; }
                        public long TotalCapGains { get; set; }


                        /// <summary>
                        /// Short-term amounts split by rate; TotalShortTerm is stored alongside the
                        /// four parts, not derived from them, so changing one part leaves the total
                        /// as it was.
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
                        /// Same shape as ShortTermJson for long-term amounts; TotalLongTerm is
                        /// likewise stored, not summed here.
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
                    /// All four amounts are always written, including zeros, since none has a
                    /// ShouldSerialize method.
                    /// </summary>
                    public class IncFromOSJson
                    {
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        public long TotIncFromOS { get; set; }
                    }

                    /// <summary>
                    /// The two parts and the total are independent setters; nothing here checks
                    /// that they agree.
                    /// </summary>
                    public class DeductionsUndSchVIADtlJson
                    {
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }
                }

                /// <summary>
                /// AssetOutsideIndiaFlg is a free string written as given; the three child objects
                /// have no NullValueHandling attribute, so unset ones appear as null under default
                /// settings.
                /// </summary>
                public class PartB_TTIJson
                {
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public TaxPaidJson TaxPaid { get; set; }
                    public RefundJSon Refund { get; set; }
                    public string AssetOutsideIndiaFlg { get; set; }

                    /// <summary>
                    /// Only GrossTaxPay and TaxRelief are dropped when null; TaxPayableOnDeemedTI,
                    /// TaxPayableOnTI and IntrstPay are written as null if left unset, and every
                    /// long here is written even at 0.
                    /// </summary>
                    public class ComputationOfTaxLiabilityJson
                    {
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                        public long GrossTaxPayable { get; set; }
                        /// <summary>
                        /// Leaving GrossTaxPay null removes the key entirely, while an instance
                        /// with both fields at 0 is still written as an object with two zero
                        /// values.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }
                        /// <summary>
                        /// Same rule as GrossTaxPay: null drops the TaxRelief key, but a present
                        /// object is written in full.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        public long NetTaxLiability { get; set; }
                        public IntrstPayJson IntrstPay { get; set; }
                        public long AggregateTaxInterestLiability { get; set; }

                        /// <summary>
                        /// Four independent amounts; TotalTax is stored, not computed from the
                        /// other three.
                        /// </summary>
                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }
                        }
                        /// <summary>
                        /// The plain surcharge fields and their BeforeMarginal counterparts are
                        /// separate stored values; nothing in this class links either pair or ties
                        /// TotalSurcharge or GrossTaxLiability to them.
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
                        public class TaxReliefJson
                        {
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }
                        }
                        /// <summary>
                        /// Each interest or fee amount is always written, including zeros, and
                        /// TotalIntrstPay is set by the caller.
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
                        /// Both fields are written whenever the enclosing GrossTaxPay object is not
                        /// null.
                        /// </summary>
                        public class GrossTaxPayJSon
                        {
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }

                    }

                    /// <summary>
                    /// BalTaxPayable, NetTaxPayable115TD, TaxPayable115TD and NetRefundAdjust are
                    /// always written, even at 0; TaxesPaid is written as null if unset.
                    /// </summary>
                    public class TaxPaidJson
                    {
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public long BalTaxPayable { get; set; }
                        public long NetTaxPayable115TD { get; set; }
                        public long TaxPayable115TD { get; set; }
                        public long NetRefundAdjust { get; set; }

                        /// <summary>
                        /// TotalTaxesPaid is stored with the four payment types rather than summed
                        /// from them.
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
                    /// RefundDue is always written; BankAccountDtls disappears from the output when
                    /// null.
                    /// </summary>
                    public class RefundJSon
                    {
                        public long RefundDue { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }

                        /// <summary>
                        /// Each bank list is dropped only when null; an empty list is not null, so
                        /// it is written as [], because NullValueHandling reacts only to null.
                        /// </summary>
                        public class BankAccountDtlsJson
                        {
                            public string BankDtlsFlag { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                            /// <summary>
                            /// Every field is a string, so codes and account numbers pass through
                            /// as text, and leading zeros are kept as typed.
                            /// </summary>
                            public class AddtnlBankDetailsJson
                            {
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string AccountType { get; set; }
                            }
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
                /// A null TaxPayment list removes the key, while TotalTaxPayments is always
                /// written, so a schedule with no list still outputs its total.
                /// </summary>
                public class ScheduleITJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public long TotalTaxPayments { get; set; }

                    /// <summary>
                    /// DateDep is a plain string, written verbatim with no format check;
                    /// SrlNoOfChaln and Amt are always written, even at 0.
                    /// </summary>
                    public class TaxPaymentJson
                    {
                        public string BSRCode { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                        public string PaymentType { get; set; }

                        
                        /// <summary>
                        /// Json.NET calls this before writing PaymentType; it returns false for
                        /// null or an empty string, so such a payment has no PaymentType key at all
                        /// instead of an empty value.
                        /// </summary>
                        public bool ShouldSerializePaymentType() 
                        {
                            if (String.IsNullOrEmpty(PaymentType))
                                return false;
                            else
                                return true;
                        }
                    }
                }

                /// <summary>
                /// The detail list is dropped when null; TotalTDSonOthThanSals is always written.
                /// </summary>
                public class ScheduleTDS2Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                    public long TotalTDSonOthThanSals { get; set; }

                    /// <summary>
                    /// Optional identity fields and amounts are dropped by the ShouldSerialize
                    /// methods below. TDSCreditName, TANOfDeductor, BroughtFwdTDSAmt,
                    /// TaxDeductCreditDtls and AmtCarriedFwd have none and are always written,
                    /// BroughtFwdTDSAmt even when 0.
                    /// </summary>
                    public class TDSOthThanSalaryDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Drops the PAN key for null or an empty string; a string of spaces is not
                        /// empty and is still written.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (String.IsNullOrEmpty(PANofOtherPerson))
                                return false;
                            else
                                return true;
                        }

                        public string AadhaarOfOtherPerson { get; set; }
                        /// <summary>
                        /// Same rule as the PAN check: the Aadhaar key is written only when the
                        /// string has at least one character.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string TANOfDeductor { get; set; }
                        public long DeductedYr { get; set; }
                        /// <summary>
                        /// Tests != 0, so only exactly 0 is dropped and a negative value such as -1
                        /// is still written; the TCS schedule's version uses &gt; 0 instead.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Unlike the TDS3 detail class, this schedule has no
                        /// ShouldSerializeBroughtFwdTDSAmt, so a zero brought-forward amount is
                        /// written as 0.
                        /// </summary>
                        public long BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// TaxDeductCreditDtlsJson is shared with the TDS3 schedule, so its own
                        /// zero and empty checks apply here too, and changing them changes both
                        /// schedules.
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public long GrossAmount { get; set; }
                        /// <summary>
                        /// A GrossAmount of 0 removes the key; any other value, negative included,
                        /// is written.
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
                        /// HeadOfIncome is omitted when null or empty, so callers that want the key
                        /// present must set a non-empty value.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (String.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        public long AmtCarriedFwd { get; set; }
                    }
                }

                /// <summary>
                /// The list has no NullValueHandling attribute, unlike the TDS2 schedule, so under
                /// default settings a null list is written as null rather than omitted.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public long TotalTDS3OnOthThanSal { get; set; }

                    /// <summary>
                    /// Mirrors the TDS2 detail class but adds buyer or tenant identifiers and also
                    /// drops BroughtFwdTDSAmt at 0. TDSCreditName, PANOfBuyerTenant and
                    /// AmtCarriedFwd have no check and are always written. This class has no
                    /// TANOfDeductor property.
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
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }

                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        /// <summary>
                        /// Only the buyer or tenant Aadhaar is conditional; PANOfBuyerTenant above
                        /// has no method, so it is written even when null or empty.
                        /// </summary>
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
                        /// Tests != 0, so a zero brought-forward amount is omitted here, while the
                        /// TDS2 class always writes it.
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
                }

                /// <summary>
                /// The TCS detail list is dropped when null, and TotalSchTCS is always written.
                /// </summary>
                public class ScheduleTCSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public long TotalSchTCS { get; set; }

                    /// <summary>
                    /// DeductedYr, alone in this class, has a ShouldSerialize check.
                    /// BroughtFwdTCSAmt and AmtCarriedFwd are written even at 0, and the three
                    /// nested objects are written as null if unset.
                    /// </summary>
                    public class TCSDetailsJson
                    {
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                        /// <summary>
                        /// Declared int here, where the TDS schedules use long. The &gt; 0 test
                        /// drops both 0 and negatives: 1 is written, while 0 and -1 are omitted.
                        /// </summary>
                        public int DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr > 0)
                                return true;
                            else
                                return false;
                        }
                        public long BroughtFwdTCSAmt { get; set; }
                        public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                        public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                        public long AmtCarriedFwd { get; set; }

                        /// <summary>
                        /// TCSCreditName and TAN are always written; only PANofOtherPerson is
                        /// conditional on being non-empty.
                        /// </summary>
                        public class EmployerOrDeductorOrCollectDetlJson
                        {
                            public string TCSCreditName { get; set; }
                            public string TAN { get; set; }
                            public string PANofOtherPerson { get; set; }
                            public bool ShouldSerializePANofOtherPerson()
                            {
                                if (String.IsNullOrEmpty(PANofOtherPerson))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Both amounts are plain longs, always written.
                        /// </summary>
                        public class TCSCurrFYDtlsJson
                        {
                            public long TCSAmtCollOwnHands { get; set; }
                            public long TCSAmtCollOthrHands { get; set; }
                        }
                        /// <summary>
                        /// The key TCSAmtCollOthrHands appears here as an object but in
                        /// TCSCurrFYDtlsJson as a number, so code reading or writing these must not
                        /// treat the two as the same type.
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
                                /// The negated test gives the same result as the other string
                                /// checks: the key is written only for a non-null, non-empty PAN.
                                /// </summary>
                                public bool ShouldSerializePANOfOthrPrsn()
                                {
                                    if (!String.IsNullOrEmpty(PANOfOthrPrsn) )
                                        return true;
                                    else
                                        return false;
                                }
                            }
                        }
                    }
                }

                /// <summary>
                /// Declaration has no attribute, so under default settings an unset declaration is
                /// written as null.
                /// </summary>
                public class VerificationJson
                {
                    public DeclarationJSon Declaration { get; set; }

                    /// <summary>
                    /// All fields are strings, written as given; Date is not parsed or validated,
                    /// so its text format is whatever the caller supplies.
                    /// </summary>
                    public class DeclarationJSon
                    {
                        public string AssesseeVerName { get; set; }
                        public string FatherName { get; set; }
                        public string AssesseeVerPAN { get; set; }
                        public string Capacity { get; set; }
                        public string Place { get; set; }
                        public string Date { get; set; }
                    }
                }

                /// <summary>
                /// Unlike AddressDetailJson, this address has no ShouldSerialize methods, so
                /// PinCode is written even when it is 0 and the string fields are written even when
                /// null.
                /// </summary>
                public class AddressDetail80GJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }

                /// <summary>
                /// The list has no NullValueHandling attribute, so under default settings a null
                /// OthersIncDtls is written as null.
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureExempt { get; set; }
                        /// <summary>
                        /// NatureExempt is dropped when null or empty; OthNatOfInc and OthAmount
                        /// below are always written.
                        /// </summary>
                        public bool ShouldSerializeNatureExempt()
                        {
                            if (String.IsNullOrEmpty(NatureExempt))
                                return false;
                            else
                                return true;
                        }
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }

                /// <summary>
                /// A null detail list removes the key; the year fields in each entry are strings,
                /// so no numeric or date check is applied to them.
                /// </summary>
                public class UnutilizedCgJson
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
                /// A null transfer list removes the key; entries always carry name, share, amount,
                /// address, state and PIN, while the buyer PAN and Aadhaar are each written only
                /// when non-empty.
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// Written only when the PAN is non-null and non-empty; the Aadhaar check
                        /// below works the same way and is independent, so either, both or neither
                        /// key may appear.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!String.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!String.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Held as float, so a fractional share such as 33.33 is stored only
                        /// approximately, in single precision.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        public long PinCode { get; set; }
                    }
                }

                /// <summary>
                /// Every field of each DTAA entry is always written; the three rates are floats and
                /// carry single-precision rounding.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string DTAAarticle { get; set; }
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }
                    }
                }

                /// <summary>
                /// DeductSec48 is omitted when null; the four long amounts are always written, and
                /// BalanceCG and CapgainonAssets are stored, not derived from FullConsideration and
                /// the deductions.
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
                /// TotalDedn is stored next to the four deduction parts; nothing here adds them up,
                /// and every field is written even at 0.
                /// </summary>
                public class DeductSec48Json
                {
                    public long Reduction48iii { get; set; }
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }

                /// <summary>
                /// Five date-bucket amounts; the second key here is Upto15Of9, while
                /// DateRangeTypeOSJson names its second slot Up16Of6To15Of9, so the two types
                /// produce different JSON and cannot stand in for one another.
                /// </summary>
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }

                /// <summary>
                /// Same five-slot shape as DateRangeJson except the second key; all amounts are
                /// always written.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Up16Of6To15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }

                /// <summary>
                /// Each duty or tax line and the total are independent stored values, all written
                /// even at 0.
                /// </summary>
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
                /// Shared by both TDS detail classes. Every amount except TaxClaimedOwnHands is
                /// dropped at 0, so an instance with all zeros and empty strings serializes as just
                /// {"TaxClaimedOwnHands":0}. The two identity strings are dropped when null or
                /// empty.
                /// </summary>
                public class TaxDeductCreditDtlsJson
                {
                    public long TaxDeductedOwnHands { get; set; }
                    /// <summary>
                    /// Tests != 0, so negative amounts are still written; only an exact 0 is left
                    /// out.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        if (TaxDeductedOwnHands != 0)
                            return true;
                        else
                            return false;
                    }

                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        if (TaxDeductedIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        if (TaxDeductedTDS != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// TaxClaimedOwnHands has no ShouldSerialize method, so it is the one amount in
                    /// this class that is always present in the output.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        if (TaxClaimedIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        if (TaxClaimedTDS != 0)
                            return true;
                        else
                            return false;
                    }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    /// <summary>
                    /// The spouse or other-person PAN and Aadhaar are checked independently, so an
                    /// entry may carry one without the other.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                            return false;
                        else
                            return true;
                    }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (String.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// PinCode and ZipCode are each dropped on their own test. With PinCode 0 and
                /// ZipCode null, neither key appears; with both set, both appear; nothing enforces
                /// that exactly one is present. The other three strings are always written.
                /// </summary>
                public class AddressDetailJson {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }

                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }

                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Same PinCode and ZipCode rules as AddressDetailJson, plus a CountryCode that has
                /// no check and is always written, even when null.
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
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }

                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// All three amounts are always written; IncOfCurYrAfterSetOff is stored, not
                /// derived from the other two.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// Same shape and rules as SpeculativeIncJSon, kept as a separate type, so a change
                /// to one does not affect the other.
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
