/*
 * Declares nested data classes that Newtonsoft.Json turns into a nested JSON document and reads
 * back from it, with one class per object and one property per key. Nothing here computes a value:
 * totals such as TotIncFromOS or TotalTaxesPaid are plain settable numbers, and the caller must
 * fill them consistently before serializing. Two mechanisms decide which keys appear in the
 * output. JsonProperty attributes with NullValueHandling.Ignore drop null objects and lists, and
 * ShouldSerialize methods, which the serializer finds by name, drop zero numbers and null or empty
 * strings. TaxDeductCreditDtlsJson and EmployerOrDeductorOrCollectDetlJson are embedded in several
 * row classes, so their omission rules apply inside every row that holds them.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartB_TIJson
                {
                    public partial class CapGainJson
                    {
                        public partial class LongTermJson
                        {
                            /// <summary>
                            /// These amounts are Int64, so they hold whole units only. No
                            /// ShouldSerialize method is paired with them, so a zero is written as
                            /// 0 rather than leaving the key out.
                            /// </summary>
                            public Int64 LongTermSplRateDTAA { get; set; }
                            public Int64 TotalLongTerm { get; set; }
                        }
                    }
                    /// <summary>
                    /// No property here has an omission rule, so zeros are written as 0 unless the
                    /// serializer settings say otherwise. TotIncFromOS is not derived from the
                    /// other three amounts, so whoever fills the object must set it.
                    /// </summary>
                    public class IncFromOSJson
                    {
                        public Int64 OtherSrcThanOwnRaceHorse { get; set; }
                        public Int64 IncChargblSplRate { get; set; }
                        public Int64 FromOwnRaceHorse { get; set; }
                        public Int64 TotIncFromOS { get; set; }
                    }

                    /// <summary>
                    /// TotDeductUndSchVIA is a stored number, not computed from PartBchapterVIA and
                    /// PartCchapterVIA. A caller who changes either part must update it too.
                    /// </summary>
                    public class DeductionsUndSchVIADtlJson
                    {
                        public Int64 PartBchapterVIA { get; set; }
                        public Int64 PartCchapterVIA { get; set; }
                        public Int64 TotDeductUndSchVIA { get; set; }
                    }

                }

                /// <summary>
                /// The three child objects have no NullValueHandling attribute. Unless the
                /// serializer settings ignore nulls, a null child is written as a JSON null rather
                /// than skipped. AssetOutsideIndiaFlg is a free string, and no format check is made
                /// on it here.
                /// </summary>
                public class PartB_TTIJson
                {
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public TaxPaidJson TaxPaid { get; set; }
                    public RefundJSon Refund { get; set; }
                    public string AssetOutsideIndiaFlg { get; set; }
                    /// <summary>
                    /// Only GrossTaxPay and TaxRelief can be left null to drop them from the
                    /// output. The other object references and all the Int64 amounts are written
                    /// every time. GrossTaxPayable, NetTaxLiability and
                    /// AggregateTaxInterestLiability are never recalculated here.
                    /// </summary>
                    public class ComputationOfTaxLiabilityJson
                    {
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                        public Int64 GrossTaxPayable { get; set; }
                        /// <summary>
                        /// A null GrossTaxPay leaves the key out when writing. A non-null object is
                        /// written with both of its amounts, including any zeros.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        public Int64 CreditUS115JD { get; set; }
                        public Int64 TaxPaidUnderCredit { get; set; }
                        /// <summary>
                        /// A null TaxRelief is omitted on write. Once it is set, Section90,
                        /// Section91 and TotTaxRelief all appear, and TotTaxRelief is not summed
                        /// from the other two.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        public Int64 NetTaxLiability { get; set; }
                        public IntrstPayJson IntrstPay { get; set; }
                        public Int64 AggregateTaxInterestLiability { get; set; }
                        /// <summary>
                        /// TotalTax is an independent field, so setting TaxDeemedTISec115JC,
                        /// Surcharge or EducationCess does not change it.
                        /// </summary>
                        public class TaxPayableOnDeemedTIJson
                        {
                            public Int64 TaxDeemedTISec115JC { get; set; }
                            public Int64 Surcharge { get; set; }
                            public Int64 EducationCess { get; set; }
                            public Int64 TotalTax { get; set; }
                        }
                        /// <summary>
                        /// The plain surcharge fields and their ...BeforeMarginal counterparts are
                        /// held as separate values. The class keeps no link between the two sets,
                        /// nor between them and TotalSurcharge or GrossTaxLiability, so the caller
                        /// is responsible for keeping them consistent.
                        /// </summary>
                        public class TaxPayableOnTIJson
                        {
                            public Int64 TaxAtNormalRates { get; set; }
                            public Int64 TaxAtSpecialRates { get; set; }
                            public Int64 RebateOnAgriInc { get; set; }
                            public Int64 TaxPayableOnTotInc { get; set; }
                            public Int64 Surcharge25ofSI { get; set; }
                            public Int64 SurchargeOnTaxPayable { get; set; }
                            public Int64 Surcharge25ofSIBeforeMarginal { get; set; }
                            public Int64 SurchargeOnTaxPayableBeforeMarginal { get; set; }
                            public Int64 TotalSurcharge { get; set; }
                            public Int64 EducationCess { get; set; }
                            public Int64 GrossTaxLiability { get; set; }
                        }
                        public class TaxReliefJson
                        {
                            public Int64 Section90 { get; set; }
                            public Int64 Section91 { get; set; }
                            public Int64 TotTaxRelief { get; set; }
                        }
                        /// <summary>
                        /// TotalIntrstPay is stored as given. Nothing here adds the four charges
                        /// above it into that total.
                        /// </summary>
                        public class IntrstPayJson
                        {
                            public Int64 IntrstPayUs234A { get; set; }
                            public Int64 IntrstPayUs234B { get; set; }
                            public Int64 IntrstPayUs234C { get; set; }
                            public Int64 LateFilingFee234F { get; set; }
                            public Int64 TotalIntrstPay { get; set; }
                        }
                        /// <summary>
                        /// This object is reached through the GrossTaxPay property, which drops it
                        /// from the output when it is null.
                        /// </summary>
                        public class GrossTaxPayJSon
                        {
                            public Int64 TaxInc17 { get; set; }
                            public Int64 TaxDeferred17 { get; set; }
                        }
                    }
                    /// <summary>
                    /// TaxesPaid has no null-handling attribute. If it is left null, a null value
                    /// is written unless the serializer settings skip nulls.
                    /// </summary>
                    public class TaxPaidJson
                    {
                        public TaxesPaidJson TaxesPaid { get; set; }
                        public Int64 BalTaxPayable { get; set; }
                        /// <summary>
                        /// TotalTaxesPaid is a stored figure. Nothing here adds AdvanceTax, TDS,
                        /// TCS and SelfAssessmentTax into it.
                        /// </summary>
                        public class TaxesPaidJson
                        {
                            public Int64 AdvanceTax { get; set; }
                            public Int64 TDS { get; set; }
                            public Int64 TCS { get; set; }
                            public Int64 SelfAssessmentTax { get; set; }
                            public Int64 TotalTaxesPaid { get; set; }
                        }
                    }
                    /// <summary>
                    /// RefundDue is written every time. BankAccountDtls is dropped when null, so a
                    /// return with no bank block can simply leave it unset.
                    /// </summary>
                    public class RefundJSon
                    {
                        public Int64 RefundDue { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }
                        /// <summary>
                        /// NullValueHandling reacts only to null, so an empty list is still written
                        /// as []. A caller who wants a list key absent must assign null rather than
                        /// a new empty list.
                        /// </summary>
                        public class BankAccountDtlsJson
                        {
                            public string BankDtlsFlag { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                            /// <summary>
                            /// All four values are strings with no ShouldSerialize method, so a
                            /// null one is written as JSON null under default settings.
                            /// UseForRefund is a free string, and nothing here limits how many rows
                            /// set it.
                            /// </summary>
                            public class AddtnlBankDetailsJson
                            {
                                public string IFSCCode { get; set; }
                                public string BankName { get; set; }
                                public string BankAccountNo { get; set; }
                                public string UseForRefund { get; set; }
                            }
                            /// <summary>
                            /// These four strings have no omission rule either, so unset ones
                            /// appear as null. No length or format check is made on SWIFTCode or
                            /// IBAN.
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
                /// TotalTaxPayments is kept separate from the TaxPayment rows and is not the sum of
                /// their Amt values unless the caller makes it so. A null list omits the key, while
                /// an empty list writes [].
                /// </summary>
                public class ScheduleITJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }
                    public Int64 TotalTaxPayments { get; set; }
                    public class TaxPaymentJson
                    {
                        public string BSRCode { get; set; }
                        /// <summary>
                        /// DateDep is stored as text, so its date format is whatever the caller
                        /// supplies; it is not parsed or reformatted here.
                        /// </summary>
                        public string DateDep { get; set; }
                        public Int64 SrlNoOfChaln { get; set; }
                        public Int64 Amt { get; set; }
                        public string PaymentType { get; set; }
                        /// <summary>
                        /// Json.NET calls this method by name before it writes PaymentType. If
                        /// PaymentType is null or "", the row carries no PaymentType key. A single
                        /// space is not empty, so it would still be written.
                        /// </summary>
                        public bool ShouldSerializePaymentType()
                        {
                            if (string.IsNullOrEmpty(PaymentType))
                                return false;
                            else
                                return true;
                        }
                    }
                }

                /// <summary>
                /// A null TDSOthThanSalaryDtls list leaves the key out. TotalTDSonOthThanSals is a
                /// separate stored number that is not summed from the rows.
                /// </summary>
                public class ScheduleTDS2Json
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                    public Int64 TotalTDSonOthThanSals { get; set; }
                    /// <summary>
                    /// Each row writes TDSCreditName, TANOfDeductor, BroughtFwdTDSAmt,
                    /// TaxDeductCreditDtls and AmtCarriedFwd with no condition of their own. The
                    /// other five properties are paired with ShouldSerialize methods and drop out
                    /// when they are empty or zero.
                    /// </summary>
                    public class TDSOthThanSalaryDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Drops the PAN key when it is null or empty. A row can therefore name the
                        /// other person by PAN, by Aadhaar, by both or by neither without emitting
                        /// empty strings.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (string.IsNullOrEmpty(PANofOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string TANOfDeductor { get; set; }
                        public Int64 DeductedYr { get; set; }
                        /// <summary>
                        /// Zero is the Int64 default, so a DeductedYr of 0 is treated as unset and
                        /// the key is omitted. Any nonzero value is written, including a negative
                        /// one.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// This reference has no null handling, so a null value is written as JSON
                        /// null. A non-null value follows the per-field rules of
                        /// TaxDeductCreditDtlsJson.
                        /// </summary>
                        public ITR5Json.TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public Int64 GrossAmount { get; set; }
                        /// <summary>
                        /// A real gross amount of 0 cannot be emitted, because it looks the same as
                        /// an unset value and the key is dropped.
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
                        /// An empty or null HeadOfIncome omits the key rather than writing "".
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        public Int64 AmtCarriedFwd { get; set; }
                    }
                }

                /// <summary>
                /// TDS3onOthThanSalDtls has no NullValueHandling.Ignore, unlike the lists in the
                /// neighbouring schedules. A null list is therefore written as null under default
                /// settings instead of being omitted.
                /// </summary>
                public class ScheduleTDS3Json
                {
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                    public Int64 TotalTDS3OnOthThanSal { get; set; }
                    /// <summary>
                    /// This row has the same shape as the TDS2 row but adds buyer or tenant
                    /// identifiers. It also drops BroughtFwdTDSAmt when that value is zero.
                    /// PANOfBuyerTenant has no ShouldSerialize method, so it is written even when
                    /// null or empty, while AadhaarOfBuyerTenant is dropped in that case.
                    /// </summary>
                    public class TDS3onOthThanSalDtlsJson
                    {
                        public string TDSCreditName { get; set; }
                        public string PANofOtherPerson { get; set; }
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (string.IsNullOrEmpty(PANofOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarOfOtherPerson { get; set; }
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else
                                return true;
                        }
                        public string PANOfBuyerTenant { get; set; }
                        public string AadhaarOfBuyerTenant { get; set; }
                        public bool ShouldSerializeAadhaarOfBuyerTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                                return false;
                            else
                                return true;
                        }

                        public Int64 DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 BroughtFwdTDSAmt { get; set; }
                        /// <summary>
                        /// Here a zero brought-forward amount omits the key, whereas the TDS2 row
                        /// writes BroughtFwdTDSAmt every time.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt()
                        {
                            if (BroughtFwdTDSAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public ITR5Json.TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                        public Int64 GrossAmount { get; set; }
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
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else
                                return true;
                        }
                        public Int64 AmtCarriedFwd { get; set; }

                    }
                }

                /// <summary>
                /// A null TCSDetails list is left out of the output. TotalSchTCS is stored
                /// separately and is not summed from the rows.
                /// </summary>
                public class ScheduleTCSJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }
                    public Int64 TotalSchTCS { get; set; }
                    /// <summary>
                    /// DeductedYr and BroughtFwdTCSAmt drop out at 0. TotalTCS,
                    /// AmtTCSClaimedThisYear and AmtCarriedFwd are written as they are, and nothing
                    /// here relates the three to one another.
                    /// </summary>
                    public class TCSDetailsJson
                    {
                        /// <summary>
                        /// This collector reference has no null handling, so leaving it null writes
                        /// a JSON null under default settings.
                        /// </summary>
                        public ITR5Json.EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                        public Int64 DeductedYr { get; set; }
                        public bool ShouldSerializeDeductedYr()
                        {
                            if (DeductedYr != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 BroughtFwdTCSAmt { get; set; }
                        public bool ShouldSerializeBroughtFwdTCSAmt()
                        {
                            if (BroughtFwdTCSAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public Int64 TotalTCS { get; set; }
                        public Int64 AmtTCSClaimedThisYear { get; set; }
                        public Int64 AmtCarriedFwd { get; set; }
                    }
                }

                /// <summary>
                /// Declaration and its four strings have no omission rules, so unset values are
                /// written as null under default settings. No format check is made on
                /// AssesseeVerPAN or Capacity.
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
                    }
                }

                /// <summary>
                /// Unlike AddressDetailJson, this type has no ShouldSerialize method for PinCode,
                /// so 0 is written as 0. It also has no ZipCode field.
                /// </summary>
                public class AddressDetail80GJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public Int64 PinCode { get; set; }
                }

                /// <summary>
                /// OthersIncDtls carries no NullValueHandling attribute, so a null list appears as
                /// null rather than being skipped.
                /// </summary>
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureExempt { get; set; }
                        /// <summary>
                        /// A row with no NatureExempt text writes only OthNatOfInc and OthAmount.
                        /// </summary>
                        public bool ShouldSerializeNatureExempt()
                        {
                            if (string.IsNullOrEmpty(NatureExempt))
                                return false;
                            else
                                return true;
                        }
                        public string OthNatOfInc { get; set; }
                        public Int64 OthAmount { get; set; }
                    }
                }

                /// <summary>
                /// A null UnutilizedCgPrvYrDtls list is omitted. The year fields in each row are
                /// strings, so no year arithmetic or validation happens here.
                /// </summary>
                public class UnutilizedCgJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }
                        public string SectionClmd { get; set; }
                        public string YrInWhichAssetAcq { get; set; }
                        public Int64 AmtUtilized { get; set; }
                        public Int64 AmtUnutilized { get; set; }
                    }
                }

                /// <summary>
                /// A null TrnsfImmblPrprtyDtls list leaves the key out, and an empty list writes
                /// [].
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        public bool ShouldSerializePANofBuyer()
                        {
                            // The check is written in negated form, returning true when the string
                            // is non-empty. The result is the same as in the other methods here: a
                            // null or empty PANofBuyer omits the key.
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }
                        /// <summary>
                        /// Json.NET finds this method only by its exact name, ShouldSerialize
                        /// followed by the property name. If AaadhaarOfBuyer is renamed, the method
                        /// must be renamed with it, or empty values will start being written.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// PercentageShare is a float, so unlike the Int64 amounts it can hold
                        /// fractions. A value such as 33.33 is stored as the nearest binary float,
                        /// not exactly.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public Int64 Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        public Int64 PinCode { get; set; }
                    }
                }

                /// <summary>
                /// NRIDTAADtls has no null handling, so a null list appears as null in the output.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    /// <summary>
                    /// RateAsPerTreaty, RateAsPerITAct and ApplicableRate are separate float
                    /// fields. ApplicableRate is not derived from the other two here, so the caller
                    /// chooses and sets it.
                    /// </summary>
                    public class NRIDTAADtlsJson
                    {
                        public Int64 DTAAamt { get; set; }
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
                /// DeductSec48 is dropped when null. BalanceCG and CapgainonAssets are stored
                /// values that are not computed from FullConsideration or the deductions.
                /// </summary>
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public Int64 FullConsideration { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public Int64 LossSec94of7Or94of8 { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }

                /// <summary>
                /// TotalDedn is a stored total. Nothing here adds the three costs and
                /// Reduction48iii into it.
                /// </summary>
                public class DeductSec48Json
                {
                    public Int64 Reduction48iii { get; set; }
                    public Int64 AquisitCost { get; set; }
                    public Int64 ImproveCost { get; set; }
                    public Int64 ExpOnTrans { get; set; }
                    public Int64 TotalDedn { get; set; }
                }

                /// <summary>
                /// This type has no ShouldSerialize methods, so all five buckets are written, zeros
                /// included.
                /// </summary>
                public class DateRangeJson
                {
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Upto15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                    public Int64 Up16Of3To31Of3 { get; set; }
                }


                /// <summary>
                /// This type differs from DateRangeJson only in its second key, Up16Of6To15Of9 in
                /// place of Upto15Of9. The two types produce different JSON and cannot be swapped
                /// for each other.
                /// </summary>
                public class DateRangeTypeOSJson
                {
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Up16Of6To15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                    public Int64 Up16Of3To31Of3 { get; set; }
                }


                /// <summary>
                /// TotExciseCustomsVAT is stored separately and is not summed from the eight duty
                /// fields above it.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    public Int64 UnionExciseDuty { get; set; }
                    public Int64 ServiceTax { get; set; }
                    public Int64 VATorSaleTax { get; set; }
                    public Int64 CentralGoodServiceTax { get; set; }
                    public Int64 StateGoodServiceTax { get; set; }
                    public Int64 IntegratedGoodServiceTax { get; set; }
                    public Int64 UnionTerrGoodServiceTax { get; set; }
                    public Int64 OthDutyTaxCess { get; set; }
                    public Int64 TotExciseCustomsVAT { get; set; }
                }

                /// <summary>
                /// This type is embedded in each TCS row. Both strings are written even when null,
                /// under default settings.
                /// </summary>
                public class EmployerOrDeductorOrCollectDetlJson
                {
                    public string TAN { get; set; }
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                }

                /// <summary>
                /// TDS2 and TDS3 rows both embed this type. Five of its six amounts drop out at 0,
                /// but TaxClaimedOwnHands has no ShouldSerialize method, so an object with all
                /// zeros and no strings still serializes as {"TaxClaimedOwnHands":0}. The two
                /// identity strings drop out when null or empty.
                /// </summary>
                public class TaxDeductCreditDtlsJson
                {
                    public Int64 TaxDeductedOwnHands { get; set; }
                    /// <summary>
                    /// Returns false for 0, the default of an unset Int64, so the key is omitted.
                    /// Any other value, including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        if (TaxDeductedOwnHands != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        if (TaxDeductedIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        if (TaxDeductedTDS != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 TaxClaimedOwnHands { get; set; }
                    public Int64 TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        if (TaxClaimedIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        if (TaxClaimedTDS != 0)
                            return true;
                        else
                            return false;
                    }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    /// <summary>
                    /// A null or empty PAN omits the key, and the Aadhaar below follows the same
                    /// rule. Nothing here requires either one to be present.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                            return false;
                        else
                            return true;
                    }

                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                            return false;
                        else
                            return true;
                    }

                }

                /// <summary>
                /// A PinCode of 0 and an empty ZipCode are omitted independently, so the output can
                /// carry either one, both or neither. For example, PinCode 0 with ZipCode set
                /// writes only ZipCode. Nothing enforces that exactly one of them is filled.
                /// </summary>
                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public Int64 PinCode { get; set; }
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
                /// Has the same omission rules as AddressDetailJson, plus CountryCode. CountryCode
                /// has no ShouldSerialize method, so it is written even when null.
                /// </summary>
                public class AddressDetailWithZipCodeJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public Int64 PinCode { get; set; }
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
                /// IncOfCurYrAfterSetOff is a stored value and is not computed from
                /// IncOfCurYrUnderThatHead and BusLossSetoff.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// Has the same shape as SpeculativeIncJSon, so both produce identical keys. Which
                /// type is used decides only where the object sits in the containing document.
                /// </summary>
                public class SpecifiedIncJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
                
            }
        }
    }
}
